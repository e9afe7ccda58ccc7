''' <summary>
''' Loads an Excel XML spreadsheet that the user picks and turns each worksheet into a DataTable of
''' string columns, which the user can then view in the grid. Loading first gathers each worksheet's
''' inner XML keyed by sheet name. It then parses each sheet again on its own and builds the table
''' from its Row elements, with the first row giving the column names. The resulting ExcelTables
''' list feeds the sheet combo box, whose selection handler fills the grid and the column list. Each
''' entry in that column list holds two extra text slots, which the Before and After menu items set
''' for the selected column.
''' </summary>
Public Class frmExcelData

  ''' <summary>
  ''' Maps each sheet name to that worksheet's inner XML. Because it is a SortedList, sheets are
  ''' later handled in name order rather than file order, and a repeated name makes Add throw.
  ''' </summary>
  Private m_XMLData As New Collections.SortedList
  Private m_ExcelData As New Collections.SortedList
  Public Class ExcelTables
    Public Property SheetName As String
    Public Property XMLData As String
    Public Property ColumnCount As Integer

    Public Property TableData As DataTable
  End Class
  ''' <summary>
  ''' Rebuilt on every file load and bound as the combo box data source, so sheets from an earlier
  ''' file are dropped.
  ''' </summary>
  Private m_TablesList As List(Of ExcelTables)


  Private Sub BrowseLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles BrowseLinkLabel.LinkClicked
    If OpenFileDialog1.ShowDialog() <> DialogResult.Cancel Then
      Dim XMLDoc As Xml.XmlDataDocument
      Dim TempXMLDoc As New Xml.XmlDataDocument
      Dim Worksheets As Xml.XmlNodeList
      Dim objExcelTables As ExcelTables

      m_TablesList = New List(Of ExcelTables)

      ' Setting Nothing means external resources referenced by the file are not fetched while
      ' loading.
      TempXMLDoc.XmlResolver = Nothing
      TempXMLDoc.Load(OpenFileDialog1.FileName)
      Worksheets = TempXMLDoc.GetElementsByTagName("Worksheet")
      m_XMLData.Clear()

      For Each objNode As Xml.XmlNode In Worksheets
        ' The first attribute of each Worksheet element is taken as its name key.
        m_XMLData.Add(objNode.Attributes(0).Value, objNode.InnerXml)
      Next

      Dim objDatTable As DataTable
      Dim objTableRow As DataRow
      Dim iRow As Integer

      m_ExcelData.Clear()

      For Each objDE As DictionaryEntry In m_XMLData

        objDatTable = New DataTable(objDE.Key)

        XMLDoc = New Xml.XmlDataDocument
        ' Parses the sheet again on its own inside a Workbook root that declares the namespaces,
        ' so prefixed attributes such as ss:Index in the stored inner XML still resolve. Escape
        ' stops quotes or ampersands in the name from breaking the attribute.
        XMLDoc.LoadXml("<?xml version=""1.0""?><Workbook xmlns=""urn:schemas-microsoft-com:office:spreadsheet"" xmlns:o=""urn:schemas-microsoft-com:office:office"" xmlns:x=""urn:schemas-microsoft-com:office:excel"" xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet"" xmlns:html=""http://www.w3.org/TR/REC-html40""><Worksheet ss:Name=""" & System.Security.SecurityElement.Escape(CStr(objDE.Key)) & """" & ">" & objDE.Value & "</Worksheet></Workbook>")

        Dim Rows As Xml.XmlNodeList = XMLDoc.GetElementsByTagName("Row")

        iRow = 0

        For Each objRow As Xml.XmlNode In Rows
          ' Row 0 supplies the column names; a repeated header text gets its column's number, as
          ' Name3.
          If iRow = 0 Then

            For Each ColumnNode As Xml.XmlNode In objRow.ChildNodes
              objDatTable.Columns.Add(If(objDatTable.Columns.Contains(ColumnNode.InnerText), ColumnNode.InnerText & objDatTable.Columns.Count + 1, ColumnNode.InnerText), GetType(String))
            Next

          Else
            Dim iColNum As Int16
            iColNum = 0
            objTableRow = objDatTable.NewRow
            For Each ColumnNode As Xml.XmlNode In objRow.ChildNodes
              ' Cells are placed by position, or by ss:Index (from 1) where empty cells before them
              ' were left out; cells past the last header have no column and are left out.
              If ColumnNode.Attributes("Index", "urn:schemas-microsoft-com:office:spreadsheet") IsNot Nothing Then iColNum = ColumnNode.Attributes("Index", "urn:schemas-microsoft-com:office:spreadsheet").Value - 1
              ' Example with three header columns: a row holding cell A, then a cell with ss:Index
              ' 4, puts A in column 0. The second cell sets iColNum to 3, which fails this check,
              ' so that cell is dropped.
              If iColNum < objDatTable.Columns.Count Then objTableRow(iColNum) = ColumnNode.InnerText
              iColNum += 1
            Next
            objDatTable.Rows.Add(objTableRow)

          End If

          iRow += 1
        Next

        ' A sheet with no Row elements gets no columns and is not listed.
        If objDatTable.Columns.Count > 0 Then
          objExcelTables = New ExcelTables
          objExcelTables.SheetName = objDE.Key
          objExcelTables.XMLData = objDE.Value
          objExcelTables.TableData = objDatTable
          objExcelTables.ColumnCount = objDatTable.Columns.Count
          m_TablesList.Add(objExcelTables)

        End If

      Next

      ExcelSheetsComboBox.DataSource = m_TablesList
      ExcelSheetsComboBox.DisplayMember = "SheetName"
      ' This ValueMember makes SelectedValue return the sheet's DataTable, which the selection
      ' handler reads.
      ExcelSheetsComboBox.ValueMember = "TableData"

      If ExcelSheetsComboBox.Items.Count > 0 Then
        ' Setting SelectedIndex in code does not raise SelectionChangeCommitted, so the handler is
        ' called here to fill the grid and column list.
        ExcelSheetsComboBox.SelectedIndex = 0
        ExcelSheetsComboBox_SelectionChangeCommitted(ExcelSheetsComboBox, EventArgs.Empty)
      End If
    End If

  End Sub

  Private Sub ExcelSheetsComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExcelSheetsComboBox.SelectionChangeCommitted

    Dim objData As DataTable = ExcelSheetsComboBox.SelectedValue
    DataGridView1.DataSource = objData

    ColumnsListView.Items.Clear()

    Dim oLVI As ListViewItem
    ' Sub-items 1 and 2 start empty and hold the before and after messages that the menu items
    ' write.
    For Each col As DataColumn In objData.Columns
      oLVI = ColumnsListView.Items.Add(col.ColumnName)
      oLVI.SubItems.Add("")
      oLVI.SubItems.Add("")
    Next

  End Sub

  Private Sub BeforeMessageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeforeMessageToolStripMenuItem.Click

    If ColumnsListView.SelectedItems.Count <= 0 Then
      MessageBox.Show("Invalid Column Selection")
      Exit Sub
    End If

    ' InputBox returns an empty string on Cancel, so cancelling clears any existing message.
    ColumnsListView.SelectedItems(0).SubItems(1).Text = InputBox("Enter Before Message", "SMS", "")
  End Sub

  Private Sub AfterMessageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AfterMessageToolStripMenuItem.Click

    If ColumnsListView.SelectedItems.Count <= 0 Then
      MessageBox.Show("Invalid Column Selection")
      Exit Sub
    End If

    ColumnsListView.SelectedItems(0).SubItems(2).Text = InputBox("Enter After Message", "SMS", "")
  End Sub

  Private Sub ExcelSheetsComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExcelSheetsComboBox.SelectedIndexChanged

  End Sub
End Class
