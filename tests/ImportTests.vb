''' <summary>
''' Drives the contacts import wizard through its Next, Back and Finish buttons for Excel XML
''' workbooks and for tables taken through the Access route, then checks what reaches the main
''' screen. Each test writes its source file to a temp path. Import then opens the wizard from the
''' main toolbar and passes the form to a lambda that steps through it. Dialogs returns the messages
''' a click raised, so each guard can be asserted where it fires. ChooseFields finishes any wizard
''' that has reached the field list. The steps run in a fixed order (start, file, sheet or table,
''' fields), and Finish succeeds only once a phone column is chosen.
''' </summary>
Public Class ImportTests

    ''' <summary>
    ''' Writes a SpreadsheetML workbook with two sheets, "Old" with one column and "Customers" with
    ''' a Name, City, Mobile header and two rows. The tests rely on this order, so index 1 in the
    ''' sheet list is Customers.
    ''' </summary>
    Private Shared Function Workbook() As String
        Dim FileName As String = Path.GetTempFileName
        ' Every cell is written as a String-typed Data element, one Row per inner array, with the
        ' first array serving as the header row.
        Dim Sheet = Function(Name As String, Rows As String()()) "<Worksheet ss:Name=""" & Name & """><Table>" & String.Concat(From Row In Rows Select "<Row>" & String.Concat(From Cell In Row Select "<Cell><Data ss:Type=""String"">" & Cell & "</Data></Cell>") & "</Row>") & "</Table></Worksheet>"
        File.WriteAllText(FileName, "<?xml version=""1.0""?><Workbook xmlns=""urn:schemas-microsoft-com:office:spreadsheet"" xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet"">" &
            Sheet("Old", {New String() {"Code"}, New String() {"1"}}) &
            Sheet("Customers", {New String() {"Name", "City", "Mobile"}, New String() {"Asha", "Pune", "9876512345"}, New String() {"Ravi", "Goa", "9812300011"}}) & "</Workbook>")
        Return FileName
    End Function

    ''' <summary>
    ''' Opens the wizard from the main toolbar button and runs the driver on the form it shows.
    ''' </summary>
    Private Shared Sub Import(ByVal Driver As Action(Of frmContacts))
        Dialogs(AddressOf Main.ToolStripButton12.PerformClick, Sub(Form As Form)
                                                                   Driver(Form)
                                                                   ' If the driver stops before Finish or Finish is
                                                                   ' refused, the wizard is still visible, so it is
                                                                   ' closed here to keep later tests from inheriting an
                                                                   ' open form.
                                                                   If Form.Visible Then Form.Close()
                                                               End Sub)
    End Sub

    ''' <summary>
    ''' Checks every field, picks "Mobile" as the phone column and clicks Finish. This only works
    ''' once the wizard is on the field step, where the Next button has become Finish.
    ''' </summary>
    Private Shared Sub ChooseFields(ByVal Wizard As frmContacts)
        For Each Field As ListViewItem In Wizard.FieldsListView.Items
            Field.Checked = True
        Next
        Choose(Wizard.PhoneFieldComboBox, Wizard.PhoneFieldComboBox.Items.IndexOf("Mobile"))
        Wizard.NextButton.PerformClick()
    End Sub

    <Fact>
    Public Sub ExcelSheetImportsTheChosenColumnsInOrder()
        Dim FileName As String = Workbook()
        UI.Run(Sub()
                   Import(Sub(Wizard)
                              Wizard.NextButton.PerformClick()
                              ' The first Next on the file step has no path yet, so it is refused
                              ' with a single prompt and the wizard stays on that step.
                              Assert.Equal({"Choose the Excel XML file to import"}, Dialogs(AddressOf Wizard.NextButton.PerformClick))
                              Wizard.FilePathTextBox.Text = FileName
                              Wizard.NextButton.PerformClick()
                              ' The sheet list holds one entry per worksheet, in workbook order.
                              Assert.Equal({"Old", "Customers"}, From Sheet As frmContacts.ExcelTables In Wizard.SheetComboBox.Items Select Sheet.SheetName)
                              Assert.Equal({"Select a sheet"}, Dialogs(AddressOf Wizard.NextButton.PerformClick))
                              Choose(Wizard.SheetComboBox, 1)
                              Wizard.NextButton.PerformClick()
                              ' Choosing a sheet and pressing Next reaches the field step, where
                              ' the same button becomes Finish.
                              Assert.Equal("&Finish", Wizard.NextButton.Text)
                              ' Fields start as Name, City, Mobile. City at index 1 moves Down to
                              ' 2, Up to 1, then Down to 2 again, which leaves Name, Mobile, City.
                              ' Only City has been checked.
                              Wizard.FieldsListView.Items(1).Checked = True
                              Wizard.FieldsListView.Items(1).Selected = True
                              Wizard.DownButton.PerformClick()
                              Wizard.UpButton.PerformClick()
                              Wizard.DownButton.PerformClick()
                              Assert.Equal({"Name", "Mobile", "City"}, From Field As ListViewItem In Wizard.FieldsListView.Items Select Field.Text)
                              Assert.Equal({"City"}, From Field As ListViewItem In Wizard.FieldsListView.CheckedItems Select Field.Text)
                              ChooseFields(Wizard)
                          End Sub)
                   ' After Finish, the main list columns and the variables menu both follow the
                   ' wizard's field order, not the sheet's order.
                   Assert.Equal({"Name", "Mobile", "City"}, From Header As ColumnHeader In Main.ContactsListView.Columns Select Header.Text)
                   Assert.Equal({"Name", "Mobile", "City"}, From Item As ToolStripItem In Main.VariablesToolStripDropDownButton.DropDownItems Select Item.Text)
                   Assert.Equal({"Asha", "Ravi"}, From Item As ListViewItem In Main.ContactsListView.Items Select Item.Text)
                   Assert.True(Main.ImportsSaveToolStripButton.Visible)
                   Main.ClearOutBoxButton.PerformClick()
                   ' The template uses the imported City column. With contacts option 1 both rows
                   ' go to the outbox, each addressed to its Mobile value with <City> filled in.
                   Main.RichTextBox1.Text = "See you in <City>"
                   Main.ContactsComboBox.SelectedIndex = 1
                   Main.ToolStripButton11.PerformClick()
                   Assert.Equal({"9876512345|See you in Pune", "9812300011|See you in Goa"}, From Item As ListViewItem In Main.OutBoxListView.Items Select Item.SubItems(1).Text & "|" & Item.SubItems(2).Text)
               End Sub)
    End Sub

    ''' <summary>
    ''' Checks how a row with a skipped cell, a repeated header and an extra unheaded cell is laid
    ''' out.
    ''' </summary>
    <Fact>
    Public Sub SkippedCellsRepeatedHeadersAndSurplusCellsKeepTheirColumns()
        Dim FileName As String = Path.GetTempFileName
        File.WriteAllText(FileName, "<?xml version=""1.0""?><Workbook xmlns=""urn:schemas-microsoft-com:office:spreadsheet"" xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet""><Worksheet ss:Name=""People""><Table>" &
            "<Row><Cell><Data>Name</Data></Cell><Cell><Data>City</Data></Cell><Cell><Data>Mobile</Data></Cell><Cell><Data>Name</Data></Cell></Row>" &
            "<Row><Cell><Data>Ravi</Data></Cell><Cell ss:Index=""3""><Data>9812300011</Data></Cell><Cell><Data>R</Data></Cell><Cell><Data>Surplus</Data></Cell></Row></Table></Worksheet></Workbook>")
        UI.Run(Sub()
                   Import(Sub(Wizard)
                              Wizard.NextButton.PerformClick()
                              Wizard.FilePathTextBox.Text = FileName
                              Wizard.NextButton.PerformClick()
                              Choose(Wizard.SheetComboBox, 0)
                              ' The chosen sheet item carries its DataTable as the combo box's
                              ' SelectedValue, so the parsed columns can be read without
                              ' finishing.
                              Dim Table As DataTable = Wizard.SheetComboBox.SelectedValue
                              Assert.Equal({"Name", "City", "Mobile", "Name4"}, From Column As DataColumn In Table.Columns Select Column.ColumnName)
                              Assert.Equal({"Ravi", "", "9812300011", "R"}, Table.Rows(0).ItemArray)
                          End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub AccessTableImports()
        Dim FileName As String = Path.GetTempFileName
        ' The temp file is filled as an SQLite database, and the wizard's Access step reads its
        ' table list from it.
        Using Connection As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & FileName)
            Connection.Open()
            Call New Mono.Data.Sqlite.SqliteCommand("CREATE TABLE Customers (Name TEXT, Mobile TEXT); INSERT INTO Customers VALUES ('Meena', '9000012345'), ('Asha', '9876512345')", Connection).ExecuteNonQuery()
        End Using
        UI.Run(Sub()
                   Import(Sub(Wizard)
                              Wizard.AccessRadioButton.Checked = True
                              Wizard.NextButton.PerformClick()
                              Wizard.FilePathAccessTextBox.Text = FileName
                              Wizard.NextButton.PerformClick()
                              ' Tables are listed as DataRowView items read through their
                              ' TABLE_NAME column.
                              Assert.Equal({"Customers"}, From Table As DataRowView In Wizard.TablesComboBox.Items Select Table("TABLE_NAME"))
                              Assert.Equal({"Select a table"}, Dialogs(AddressOf Wizard.NextButton.PerformClick))
                              Choose(Wizard.TablesComboBox, 0)
                              Wizard.NextButton.PerformClick()
                              Assert.Equal({"Name", "Mobile"}, From Field As ListViewItem In Wizard.FieldsListView.Items Select Field.Text)
                              ChooseFields(Wizard)
                          End Sub)
                   ' Rows arrive in insertion order, and the phone column chosen in the wizard is
                   ' kept as Main.PhoneField.
                   Assert.Equal({"Meena|9000012345", "Asha|9876512345"}, From Item As ListViewItem In Main.ContactsListView.Items Select Item.Text & "|" & Item.SubItems(1).Text)
                   Assert.Equal("Mobile", Main.PhoneField)
               End Sub)
    End Sub

    <Fact>
    Public Sub AWrongFileShowsItsFailureAndKeepsTheStep()
        Dim FileName As String = Path.GetTempFileName
        File.WriteAllText(FileName, "Name,Mobile")
        UI.Run(Sub()
                   Import(Sub(Wizard)
                              Wizard.AccessRadioButton.Checked = True
                              Wizard.NextButton.PerformClick()
                              ' Next on the Access step with no path entered shows exactly one
                              ' message and stays on that step.
                              Assert.Single(Dialogs(AddressOf Wizard.NextButton.PerformClick))
                              Assert.True(Wizard.Step1AccessPanel.Visible)
                              Wizard.BackButton.PerformClick()
                              Wizard.ExcelRadioButton.Checked = True
                              Wizard.NextButton.PerformClick()
                              ' A plain comma-separated text file is not a workbook, so the Excel
                              ' step also shows one message and keeps its panel.
                              Wizard.FilePathTextBox.Text = FileName
                              Assert.Single(Dialogs(AddressOf Wizard.NextButton.PerformClick))
                              Assert.True(Wizard.Step1Panel.Visible)
                              ' A real workbook passes the same step and moves on to the sheet
                              ' step.
                              Wizard.FilePathTextBox.Text = Workbook()
                              Wizard.NextButton.PerformClick()
                              Assert.True(Wizard.Step2Panel.Visible)
                          End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub BackLeavesEveryStepAndFinishNeedsAPhoneColumn()
        Dim FileName As String = Workbook()
        UI.Run(Sub()
                   Import(Sub(Wizard)
                              Wizard.NextButton.PerformClick()
                              Wizard.BackButton.PerformClick()
                              ' Back on the first file step returns to the start panel, where Back
                              ' is disabled.
                              Assert.True(Wizard.StartPanel.Visible)
                              Assert.False(Wizard.BackButton.Enabled)
                              Wizard.NextButton.PerformClick()
                              Wizard.FilePathTextBox.Text = FileName
                              Wizard.NextButton.PerformClick()
                              Choose(Wizard.SheetComboBox, 1)
                              Wizard.NextButton.PerformClick()
                              Wizard.FieldsListView.Items(0).Checked = True
                              ' Only Name is checked and no phone column has been chosen, so
                              ' Finish is refused and the wizard stays open.
                              Assert.Equal({"Select the phone column and the columns to import"}, Dialogs(AddressOf Wizard.NextButton.PerformClick))
                              Assert.True(Wizard.Visible)
                              Wizard.BackButton.PerformClick()
                              Assert.True(Wizard.Step2Panel.Visible)
                              ' Going back from the field step restores the Next caption.
                              Assert.Equal("&Next >", Wizard.NextButton.Text)
                              Wizard.BackButton.PerformClick()
                              Assert.True(Wizard.Step1Panel.Visible)
                              Wizard.BackButton.PerformClick()
                              Wizard.AccessRadioButton.Checked = True
                              Wizard.NextButton.PerformClick()
                              Assert.True(Wizard.Step1AccessPanel.Visible)
                              Wizard.BackButton.PerformClick()
                              Assert.True(Wizard.StartPanel.Visible)
                          End Sub)
               End Sub)
    End Sub
End Class
