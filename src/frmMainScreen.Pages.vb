' Handlers for the main form's pages: sending an outbox of SMS messages, keeping contacts,
' registering phones and reading a phone's stored data. Contacts are ListView rows whose cells are
' tagged with variable names, and ToolStripButton11_Click fills a message template from those tags
' into OutboxDataTable and OutBoxListView. The two outbox stores are linked by Id, and
' SendNowToolStripButton_Click relies on that link. Each run reopens mySMSClass, sends one message
' at a time through SendSMS and appends the results to a per-day XML file under SentList, which
' ShowButton_Click reads back by date and status. The edit panel and the contact list share
' _ContactsEdit, which a double-click sets and the OK and Cancel buttons clear; phones live in the
' Ports table of CommPortsDS and in Ports.xml.
Imports SMS_ClassLibrary
Partial Public Class frmMainScreen
    Inherits System.Windows.Forms.Form


    Private Sub SendNowToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendNowToolStripButton.Click
        ' Both status labels are blanked and DoEvents lets them repaint before the long send
        ' begins.
        ToolStripStatusLabel1.Text = ""
        ToolStripStatusLabel2.Text = ""
        Application.DoEvents()

        Dim RowFilter() As DataRow
        Dim mySentSMSDS As New DataSet
        Dim Finalfilename As String
        Dim MobileNo As String
        If Not System.IO.Directory.Exists(Application.StartupPath & "\SentList") Then
            System.IO.Directory.CreateDirectory(Application.StartupPath & "\SentList")
        End If
        ' The name joins the day number, the MonthName of the month (culture dependent) and the
        ' year, giving one file per calendar day; ShowButton_Click builds the same name from its
        ' date picker, so the two formats must stay identical.
        Finalfilename = Application.StartupPath & "\SentList\" & DateTime.Now.Day & "-" & MonthName(Date.Now.Month) & "-" & DateTime.Now.Year & ".xml"
        Dim NewRow As DataRow
        Dim SentSMSTable As New DataTable("SentSMS")
        ' The day file is written with its schema, so even a file without rows reads back as a
        ' table with the columns below.
        If System.IO.File.Exists(Finalfilename) Then
            mySentSMSDS.ReadXml(New IO.StringReader(IO.File.ReadAllText(Finalfilename)))
            ' Only the first table is used, and this run's rows are appended to it, so the day
            ' file grows with every send made that day.
            SentSMSTable = mySentSMSDS.Tables(0)
        Else
            ' Rows are later copied by position from OutboxDataTable, so these six columns must
            ' stay in the same order as that table's first six.
            SentSMSTable.Columns.Add("Id", GetType(Integer))
            SentSMSTable.Columns.Add("To", GetType(String))
            SentSMSTable.Columns.Add("Message", GetType(String))
            SentSMSTable.Columns.Add("CreatedDate", GetType(String))
            SentSMSTable.Columns.Add("SentDate", GetType(String))
            SentSMSTable.Columns.Add("Status", GetType(String))
        End If

        ' The check comes after the day file is read but before anything is written, so leaving
        ' here changes no file.
        If MobileComboBox.SelectedIndex < 0 Then
            MessageBox.Show("Mobile should be selected")
            Exit Sub
        End If

        MobileNo = MobileComboBox.SelectedValue

        Dim MyPhoneRow As DataRowView = MobileComboBox.Items(MobileComboBox.SelectedIndex)

        ' If the stored type is neither GSM nor CDMA, MobileType keeps whatever value it had from
        ' an earlier run.
        If MyPhoneRow.Row("MobileType") = "GSM" Then
            MobileType = PhoneType.GSM
        ElseIf MyPhoneRow.Row("MobileType") = "CDMA" Then
            MobileType = PhoneType.CDMA
        End If
        Me.Cursor = Cursors.WaitCursor
        Try
            ' A connection left open by an earlier send is closed before a new SMSClass is made
            ' for the chosen number; if creating it throws, the error is shown, the cursor is
            ' restored and nothing is sent.
            If Not mySMSClass Is Nothing Then
                mySMSClass.Close()
            End If
            mySMSClass = New SMSClass(MobileNo, MobileType)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Cursor = Cursors.Default
            Exit Sub

        End Try

        ' The maximum is the number of outbox items, but Value advances only on success; with 5
        ' items and 2 failures the bar stops at 3 and the label reads "No of SMS Sent: 3".
        ToolStripProgressBar1.Maximum = OutBoxListView.Items.Count
        ToolStripProgressBar1.Value = 0
        For Each MyItem As ListViewItem In OutBoxListView.Items
            ' SendSMS takes no arguments, so the number and text reach it through m_PhoneNo and
            ' m_Message; the item's cells are 0 Id, 1 To, 2 Message, 3 Created, 4 Sent, 5 Status.
            m_PhoneNo = MyItem.SubItems(1).Text
            m_Message = MyItem.SubItems(2).Text

            If SendSMS() Then
                MyItem.SubItems(4).Text = DateTime.Now
                MyItem.SubItems(5).Text = "Success"
                ' The sent item appears in SentListView at once so progress is visible, even
                ' though the list is rebuilt from SentSMSTable when the loop ends.
                Dim NewItem As ListViewItem = SentListView.Items.Add(MyItem.Text)
                NewItem.SubItems.Add(MyItem.SubItems(1).Text)
                NewItem.SubItems.Add(MyItem.SubItems(2).Text)
                NewItem.SubItems.Add(MyItem.SubItems(3).Text)
                NewItem.SubItems.Add(MyItem.SubItems(4).Text)
                NewItem.SubItems.Add(MyItem.SubItems(5).Text)

                ToolStripProgressBar1.Value += 1
                ToolStripStatusLabel2.Text = "No of SMS Sent: " & ToolStripProgressBar1.Value
                ' The item text is the row Id, which ties the list item back to its
                ' OutboxDataTable row; AcceptChanges marks the edited row as unchanged.
                RowFilter = OutboxDataTable.Select("Id=" & MyItem.Text & "")
                If RowFilter.Length > 0 Then
                    RowFilter(0)("SentDate") = Now
                    RowFilter(0)("Status") = "Success"
                    RowFilter(0).AcceptChanges()
                    NewRow = SentSMSTable.NewRow()
                    NewRow(0) = RowFilter(0)(0)
                    NewRow(1) = RowFilter(0)(1)
                    NewRow(2) = RowFilter(0)(2)
                    NewRow(3) = RowFilter(0)(3)
                    NewRow(4) = RowFilter(0)(4)
                    NewRow(5) = RowFilter(0)(5)
                    SentSMSTable.Rows.Add(NewRow)

                End If
            Else
                ' Failures are recorded too, with SentDate "-" and Status "Fail", which is what
                ' ShowButton_Click counts as failed.
                RowFilter = OutboxDataTable.Select("Id=" & MyItem.Text & "")
                If RowFilter.Length > 0 Then
                    RowFilter(0)("SentDate") = "-"
                    RowFilter(0)("Status") = "Fail"
                    RowFilter(0).AcceptChanges()
                    NewRow = SentSMSTable.NewRow()
                    NewRow(0) = RowFilter(0)(0)
                    NewRow(1) = RowFilter(0)(1)
                    NewRow(2) = RowFilter(0)(2)
                    NewRow(3) = RowFilter(0)(3)
                    NewRow(4) = RowFilter(0)(4)
                    NewRow(5) = RowFilter(0)(5)
                    SentSMSTable.Rows.Add(NewRow)


                End If
                ' The failed item's sent-date cell takes the first status label's current text;
                ' that label was blanked at the start of this handler.
                MyItem.SubItems(4).Text = ToolStripStatusLabel1.Text
            End If
            ' DoEvents between messages keeps the form and progress bar repainting during the
            ' loop.
            Application.DoEvents()
        Next
        Me.Cursor = Cursors.Default
        ToolStripStatusLabel1.Text = "Sent Completed"
        ' The whole table, holding earlier rows of the day plus this run's, replaces the day file.
        SentSMSTable.WriteXml(Finalfilename, XmlWriteMode.WriteSchema)
        ' The list is rebuilt from the table so it shows every record of the day, not only this
        ' run's.
        SentListView.Items.Clear()
        For Each NewRow2 As DataRow In SentSMSTable.Rows
            Dim NewLVItem As ListViewItem = SentListView.Items.Add(NewRow2(0))
            NewLVItem.SubItems.Add(NewRow2(1))
            NewLVItem.SubItems.Add(NewRow2(2))
            NewLVItem.SubItems.Add(NewRow2(3))
            NewLVItem.SubItems.Add(NewRow2(4))
            NewLVItem.SubItems.Add(NewRow2(5))
        Next

    End Sub
    Private Sub PhoneListView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)


    End Sub

    ''' <summary>
    ''' Returns "Ready", "Timeout Reading " or "Unable to open ", each with a trailing space, so
    ''' callers comparing the text must match it exactly.
    ''' </summary>
    Private Function CommPortChecking(ByVal myPort As String) As String
        Dim Result As String = ""
        Try
            ' The port is opened at 9600 baud, no parity, 8 data bits and one stop bit; any
            ' exception while opening or talking to it gives "Unable to open ".
            Dim myPortReader As IO.Ports.SerialPort = My.Computer.Ports.OpenSerialPort(myPort, 9600, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One)
            myPortReader.WriteLine("AT" & vbCrLf)
            ' The pauses of one and two seconds give the device time to answer before the buffer
            ' is checked.
            System.Threading.Thread.Sleep(1000)
            myPortReader.WriteLine("AT+cpin=?" & vbCrLf)
            System.Threading.Thread.Sleep(2000)
            ' BytesToRead is an Integer, so any nonzero count counts as True here.
            If myPortReader.BytesToRead Then

                Dim readBuffer As Byte()
                Dim myreturnValue As String = Nothing
                readBuffer = New Byte(myPortReader.ReadBufferSize) {}
                myPortReader.Read(readBuffer, 0, myPortReader.ReadBufferSize)
                ' The whole buffer is decoded as ASCII, unused zero bytes included; Contains still
                ' finds "+CPIN:" wherever it lies.
                myreturnValue += System.Text.Encoding.ASCII.GetString(readBuffer)
                If myreturnValue.Contains("+CPIN:") Then

                    Result = "Ready"
                Else
                    Result = "Timeout Reading "
                End If

            Else
                Result = "Timeout Reading "


            End If
            myPortReader.Close()
        Catch ex As Exception
            Result = "Unable to open "
        End Try
        Return Result
    End Function

    ''' <summary>
    ''' Gives the same three results as CommPortChecking, but without the trailing space, so the two
    ''' sets of strings do not compare equal.
    ''' </summary>
    Private Function CommPortCheckingNew(ByVal myPort As String) As String
        Try
            Dim myPortReader As IO.Ports.SerialPort = My.Computer.Ports.OpenSerialPort(myPort, 9600, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One)
            myPortReader.WriteLine("AT" & vbCrLf)
            ' Unlike CommPortChecking, there is no pause between commands, and the result depends
            ' only on StartPortChecking.
            myPortReader.WriteLine("AT+cpin=?" & vbCrLf)
            ' _PortContSMS is cleared before StartPortChecking is handed the open port.
            _PortContSMS = False
            If StartPortChecking(myPortReader) Then
                Return "Ready"
            Else
                Return "Timeout Reading"
            End If


        Catch ex As Exception
            Return "Unable to open"
        End Try

    End Function

    Private Sub NewGroupButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewGroupButton.Click
        Dim myNewGroup As New GroupsForm
        myNewGroup.ShowDialog()
        ' An empty LatestGroup after the dialog closes means no group was created, so the combo
        ' box stays as it was.
        If myNewGroup.LatestGroup <> String.Empty Then
            GroupComboBox.Items.Add(myNewGroup.LatestGroup)
            GroupComboBox.Text = myNewGroup.LatestGroup
        End If
    End Sub


    ''' <summary>
    ''' Merges the list into Contacts.xml; the local ContactsDS here hides the form's member of the
    ''' same name, which this handler does not change.
    ''' </summary>
    Private Sub SaveContactsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveContactsButton.Click
        Dim ContactsDS As New DataSet
        If System.IO.File.Exists(Application.StartupPath & "\Contacts.xml") Then
            ContactsDS.ReadXml(New IO.StringReader(IO.File.ReadAllText(Application.StartupPath & "\Contacts.xml")), XmlReadMode.ReadSchema)
        Else
            ContactsDS.Tables.Add("Contacts")
            ContactsDS.Tables("Contacts").Columns.Add("ContactName", GetType(String))
            ContactsDS.Tables("Contacts").Columns.Add("PhoneNo", GetType(String))
            ContactsDS.Tables("Contacts").Columns.Add("GroupName", GetType(String))

        End If
        Dim RowFilter() As DataRow
        Dim NewRow As DataRow
        For Each NewItem As ListViewItem In ContactsListView.Items
            ' A contact is matched on group plus phone number, so the same number in two groups
            ' gives two rows; doubled quotes keep the filter valid, for example Men's Club becomes
            ' 'Men''s Club'.
            RowFilter = ContactsDS.Tables("Contacts").Select("GroupName='" & NewItem.SubItems(2).Text.Replace("'", "''") & "' and PhoneNo='" & NewItem.SubItems(1).Text.Replace("'", "''") & "'")
            If RowFilter.Length > 0 Then
                RowFilter(0)("ContactName") = NewItem.Text
                RowFilter(0)("PhoneNo") = NewItem.SubItems(1).Text
                RowFilter(0)("GroupName") = NewItem.SubItems(2).Text

            Else
                NewRow = ContactsDS.Tables("Contacts").NewRow
                NewRow("ContactName") = NewItem.Text
                NewRow("PhoneNo") = NewItem.SubItems(1).Text
                NewRow("GroupName") = NewItem.SubItems(2).Text
                ContactsDS.Tables("Contacts").Rows.Add(NewRow)
            End If
        Next
        ' Rows that are not in the list stay in the file, because this loop only updates and adds.
        ContactsDS.WriteXml(Application.StartupPath & "\Contacts.xml", XmlWriteMode.WriteSchema)
        MessageBox.Show("Data saved")

    End Sub

    Private Sub GroupContactsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupContactsButton.Click
        ContactsListView.Items.Clear()
        Dim Result() As DataRow
        ' The search reads the form's ContactsDS member, not the file, so it finds only what that
        ' dataset holds.
        Result = ContactsDS.Tables("Contacts").Select("GroupName='" & GroupComboBox.Text.Replace("'", "''") & "'")
        For i As Integer = 0 To Result.Length - 1
            Dim mItem As ListViewItem = ContactsListView.Items.Add(Result(i)("ContactName"))
            ' The "Name" and "Phone No" tags are the variable names that ToolStripButton11_Click
            ' substitutes and that the edit panel's boxes are matched by.
            mItem.Tag = "Name"
            Dim SubItem As ListViewItem.ListViewSubItem = mItem.SubItems.Add(Result(i)("PhoneNo"))
            mItem.SubItems.Add(Result(i)("GroupName"))
            mItem.Checked = True
            SubItem.Tag = "Phone No"
        Next
        ' The button that fills the outbox is enabled only when the group has at least one
        ' contact.
        ToolStripButton11.Enabled = True
        If ContactsListView.Items.Count = 0 Then
            MessageBox.Show("No contacts found")
            ToolStripButton11.Enabled = False
        End If

    End Sub

    Private Sub CheckAllLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles CheckAllLinkLabel.LinkClicked
        For Each mItem As ListViewItem In ContactsListView.Items
            mItem.Checked = True
        Next
    End Sub

    Private Sub UnCheckAllLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles UnCheckAllLinkLabel.LinkClicked
        For Each mItem As ListViewItem In ContactsListView.Items
            mItem.Checked = False
        Next
    End Sub

    Private Sub ShowButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowButton.Click
        Dim Finalfilename As String
        ' Built the same way as the name in SendNowToolStripButton_Click, so the picked date finds
        ' that day's file.
        Finalfilename = Application.StartupPath & "\SentList\" & tDateTimePicker.Value.Day & "-" & MonthName(tDateTimePicker.Value.Month) & "-" & tDateTimePicker.Value.Year & ".xml"
        SentListView.Items.Clear()
        Dim ShowSentList As New DataSet
        If System.IO.File.Exists(Finalfilename) Then
            ShowSentList.ReadXml(New IO.StringReader(IO.File.ReadAllText(Finalfilename)))
            ' Index 0 shows every row; any other choice filters on the Status text shown in the
            ' combo box.
            If StatusComboBox.SelectedIndex = 0 Then
                For Each NewRow As DataRow In ShowSentList.Tables(0).Rows
                    Dim sNewItem As ListViewItem = SentListView.Items.Add(NewRow("Id").ToString)
                    sNewItem.SubItems.Add(NewRow("To").ToString)
                    sNewItem.SubItems.Add(NewRow("Message").ToString)
                    sNewItem.SubItems.Add(NewRow("CreatedDate").ToString)
                    sNewItem.SubItems.Add(NewRow("SentDate").ToString)
                    sNewItem.SubItems.Add(NewRow("Status").ToString)

                Next
            Else
                Dim FilterRows As DataRow() = ShowSentList.Tables(0).Select("Status='" & StatusComboBox.Text & "'")
                For i As Integer = 0 To FilterRows.Length - 1
                    Dim sNewItem As ListViewItem = SentListView.Items.Add(FilterRows(i)("Id").ToString)
                    sNewItem.SubItems.Add(FilterRows(i)("To").ToString)
                    sNewItem.SubItems.Add(FilterRows(i)("Message").ToString)
                    sNewItem.SubItems.Add(FilterRows(i)("CreatedDate").ToString)
                    sNewItem.SubItems.Add(FilterRows(i)("SentDate").ToString)
                    sNewItem.SubItems.Add(FilterRows(i)("Status").ToString)

                Next


            End If

            ' The counts cover the whole file whatever filter is chosen; if the file is missing
            ' the list is cleared and both labels keep their earlier text.
            SuccessLabel.Text = "Success: " & ShowSentList.Tables(0).Select("Status='Success'").Length
            FailLabel.Text = "Fail: " & ShowSentList.Tables(0).Select("Status='Fail'").Length

        End If
    End Sub

    Private Sub PhoneNoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PhoneNoTextBox.KeyPress
        If e.KeyChar = ControlChars.Back Then
            e.Handled = False
        End If
    End Sub


    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        If ContactsListView.SelectedItems.Count > 0 Then
            ' The item leaves the list only; SaveContactsButton_Click never removes rows, so the
            ' contact stays in Contacts.xml.
            ContactsListView.SelectedItems(0).Remove()
        End If
    End Sub


    Private Sub SavePhoneButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SavePhoneButton.Click
        If MobileNoTextBox.Text = String.Empty Then
            MessageBox.Show("Mobile No should be filled")
            Exit Sub
        End If
        If CommPortComboBox.Text = String.Empty Then
            MessageBox.Show("Comm Port should be filled")
            Exit Sub

        End If
        If MobileTypeComboBox.SelectedIndex < 0 Then
            MessageBox.Show("Mobile Type should be selected")
            Exit Sub
        End If
        ' Phones are keyed by mobile number: a saved number has its port and type updated, and a
        ' new number adds a row.
        Dim RowFilter() As DataRow = CommPortsDS.Tables("Ports").Select("MobileNo='" & MobileNoTextBox.Text.Replace("'", "''") & "'")
        If RowFilter.Length > 0 Then
            RowFilter(0)("CommPort") = CommPortComboBox.Text
            RowFilter(0)("MobileType") = MobileTypeComboBox.Text
        Else
            Dim NewRow2 As DataRow = CommPortsDS.Tables("Ports").NewRow()
            NewRow2("MobileNo") = MobileNoTextBox.Text
            NewRow2("CommPort") = CommPortComboBox.Text
            NewRow2("MobileType") = MobileTypeComboBox.Text
            CommPortsDS.Tables("Ports").Rows.Add(NewRow2)
        End If
        ' Ports.xml is rewritten and the list rebuilt from the table, so the screen matches the
        ' file.
        CommPortsDS.WriteXml(Application.StartupPath & "\Ports.xml", XmlWriteMode.WriteSchema)
        CommPortsListView.Items.Clear()
        For Each CommPortRow As DataRow In CommPortsDS.Tables("Ports").Rows
            Dim NewItem As ListViewItem = CommPortsListView.Items.Add(CommPortRow("MobileNo"))
            NewItem.SubItems.Add(CommPortRow("CommPort"))
            NewItem.SubItems.Add(CommPortRow("MobileType"))

        Next

    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        Dim Contacts As IList = ContactsListView.CheckedItems
        ' Index 1 sends to every contact in the list; any other choice sends only to checked ones.
        If ContactsComboBox.SelectedIndex = 1 Then Contacts = ContactsListView.Items
        If RichTextBox1.Text = String.Empty OrElse Contacts.Count = 0 Then
            MessageBox.Show("Write a message and choose the contacts to send it to")
            Exit Sub
        End If
        ' Each "<variable>" takes the contact's cell tagged with that variable; the cell tagged
        ' PhoneField gives the number.
        For Each Contact As ListViewItem In Contacts
            Dim Message As String = RichTextBox1.Text
            Dim PhoneNo As String = ""
            For i As Integer = 0 To Contact.SubItems.Count - 1
                ' Column 0 is the item's own text, so its tag is kept on the item rather than on
                ' SubItems(0); for example "Hi <Name>" on an item tagged Name whose text is "Team"
                ' becomes "Hi Team".
                Dim Variable As Object = If(i = 0, Contact.Tag, Contact.SubItems(i).Tag)
                If Variable Is Nothing Then Continue For
                Message = Message.Replace("<" & Variable.ToString & ">", Contact.SubItems(i).Text)
                If Variable.ToString = PhoneField Then PhoneNo = Contact.SubItems(i).Text
            Next
            ' No Id is given and it is read back from the new row, so the list item carries
            ' whatever Id the table assigned, which SendNowToolStripButton_Click later looks up;
            ' with no PhoneField cell the number stays empty.
            Dim NewRow As DataRow = OutboxDataTable.Rows.Add(Nothing, PhoneNo, Message, Now.ToString, "", "Pending")
            Dim NewItem As ListViewItem = OutBoxListView.Items.Add(NewRow("Id").ToString)
            NewItem.SubItems.AddRange(New String() {PhoneNo, Message, NewRow("CreatedDate"), "", "Pending"})
        Next
    End Sub

    Private Sub OutBoxListView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OutBoxListView.SelectedIndexChanged
        If OutBoxListView.SelectedItems.Count > 0 Then
            OutBoxMessageTextBox.Text = OutBoxListView.SelectedItems(0).SubItems(2).Text
        End If
    End Sub

    Private Sub ClearOutBoxButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearOutBoxButton.Click
        OutBoxListView.Items.Clear()
        ' The list and the table are cleared together so that no list item is left with an Id
        ' missing from OutboxDataTable.
        OutboxDataTable.Clear()
    End Sub

    Private Sub ContactsOKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContactsOKButton.Click
        Dim Boxes As List(Of TextBox) = ControlsPanel.Controls.OfType(Of TextBox).ToList
        ' A box tagged "Phone No" must not be empty; tags are compared as text with the header
        ' names.
        If Boxes.Exists(Function(Box) Box.Tag = "Phone No" AndAlso Box.Text = String.Empty) Then
            MessageBox.Show("Phone No should be filled")
            Exit Sub
        End If
        Dim Contact As ListViewItem
        ' With edit mode on, the selected contact is overwritten; otherwise a new checked item is
        ' added.
        If _ContactsEdit AndAlso ContactsListView.SelectedItems.Count > 0 Then
            Contact = ContactsListView.SelectedItems(0)
        Else
            Contact = ContactsListView.Items.Add("")
            Contact.Checked = True
        End If
        For Each Column As ColumnHeader In ContactsListView.Columns
            ' Cells are padded up to each column so Column.Index can be used as the cell index;
            ' for columns Name, Phone No and Group a new item gets three cells.
            If Contact.SubItems.Count <= Column.Index Then Contact.SubItems.Add("")
            Dim Box As TextBox = Boxes.Find(Function(b) b.Tag = Column.Text)
            If Box IsNot Nothing Then
                Contact.SubItems(Column.Index).Text = Box.Text
                ' The cell is tagged with its header text so the template in
                ' ToolStripButton11_Click can use it as a variable.
                If Column.Index = 0 Then Contact.Tag = Column.Text Else Contact.SubItems(Column.Index).Tag = Column.Text
            ElseIf Column.Text = "Group" Then
                Contact.SubItems(Column.Index).Text = GroupComboBox.Text
            End If
        Next
        ' Edit mode ends after every OK, so the next OK adds a new contact unless a row is
        ' double-clicked again.
        _ContactsEdit = False
        ClearandFocus()
    End Sub

    Private Sub ContactsCancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContactsCancelButton.Click
        _ContactsEdit = False
        ClearandFocus()
    End Sub

    Private Sub ContactsListView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContactsListView.DoubleClick
        ' Editing starts only while the panel is shown; each box takes the cell of the column
        ' whose header matches its tag.
        If Not ControlsPanel.Visible OrElse ContactsListView.SelectedItems.Count = 0 Then Exit Sub
        Dim Contact As ListViewItem = ContactsListView.SelectedItems(0)
        For Each Box As TextBox In ControlsPanel.Controls.OfType(Of TextBox)()
            For Each Column As ColumnHeader In ContactsListView.Columns
                If Column.Text = Box.Tag AndAlso Column.Index < Contact.SubItems.Count Then Box.Text = Contact.SubItems(Column.Index).Text
            Next
        Next
        ' Tells ContactsOKButton_Click to overwrite the selected item instead of adding one.
        _ContactsEdit = True
    End Sub

    Private Sub AutoBroadcastingButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoBroadcastingButton.Click
        Dim Broadcasting As New AutoBroadcastingForm
        ' The dialog gets the form's own ContactsListView object, not a copy.
        Broadcasting.myContactsListView = ContactsListView
        Broadcasting.ShowDialog()
    End Sub

    Private Sub ImportsSaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportsSaveToolStripButton.Click, SaveImportContactsToolStripMenuItem.Click
        Dim SaveForm As New ImportsSaveForm
        SaveForm.myContactsListView = ContactsListView
        SaveForm.ShowDialog()
    End Sub

    Private Sub CommPortsListView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommPortsListView.SelectedIndexChanged
        If CommPortsListView.SelectedItems.Count = 0 Then Exit Sub
        Dim Phone As ListViewItem = CommPortsListView.SelectedItems(0)
        ' Loading the selected phone into the fields lets SavePhoneButton_Click update it and
        ' DeleteButton_Click find it by number.
        MobileNoTextBox.Text = Phone.Text
        CommPortComboBox.Text = Phone.SubItems(1).Text
        MobileTypeComboBox.Text = Phone.SubItems(2).Text
    End Sub

    Private Sub DeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton.Click
        ' The number typed in MobileNoTextBox picks the row, so it must match a saved phone
        ' exactly.
        Dim RowFilter() As DataRow = CommPortsDS.Tables("Ports").Select("MobileNo='" & MobileNoTextBox.Text.Replace("'", "''") & "'")
        If RowFilter.Length = 0 Then
            MessageBox.Show("Mobile No should be a saved phone")
            Exit Sub
        End If
        CommPortsDS.Tables("Ports").Rows.Remove(RowFilter(0))
        CommPortsDS.WriteXml(Application.StartupPath & "\Ports.xml", XmlWriteMode.WriteSchema)
        ' After the file is rewritten, GetCommPortsData reloads the phone data.
        GetCommPortsData()
    End Sub

    ''' <summary>
    ''' Opens the phone chosen in a list bound to the Ports table, or says why it can't.
    ''' </summary>
    Private Function OpenPhone(ByVal Phones As ComboBox) As SMSClass
        Try
            ' PhoneType.Other is used whatever type is stored for the phone; on failure the error
            ' is shown and Nothing is returned, and callers leave when they get it.
            Return New SMSClass(Phones.SelectedValue, PhoneType.Other)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' SelectionChangeCommitted fires on a user's choice, not when code sets the selection.
    ''' </summary>
    Private Sub MobilePBComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles MobilePBComboBox.SelectionChangeCommitted
        If MobilePBComboBox.SelectedIndex < 0 Then Exit Sub
        Dim Phone As SMSClass = OpenPhone(MobilePBComboBox)
        If Phone Is Nothing Then Exit Sub
        ContactsListView.Items.Clear()
        ' Each entry gives the name in position 0 and the number in position 1; the cells are
        ' tagged like group contacts so the template works the same.
        For Each Entry As String() In Phone.ReadPhoneBook
            Dim mItem As ListViewItem = ContactsListView.Items.Add(Entry(0))
            mItem.Tag = "Name"
            mItem.SubItems.Add(Entry(1)).Tag = "Phone No"
            mItem.SubItems.Add(GroupComboBox.Text)
            mItem.Checked = True
        Next
        ' The phone is closed once the whole book is read, and the outbox button is enabled even
        ' if the book was empty.
        Phone.Close()
        ToolStripButton11.Enabled = True
    End Sub

    Private Sub MobileMSComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles MobileMSComboBox.SelectionChangeCommitted, TypeComboBox.SelectionChangeCommitted
        ' Both combo boxes share this handler, and nothing is read until a phone and a message
        ' type are both chosen.
        If MobileMSComboBox.SelectedIndex < 0 OrElse TypeComboBox.SelectedIndex < 0 Then Exit Sub
        Dim Phone As SMSClass = OpenPhone(MobileMSComboBox)
        If Phone Is Nothing Then Exit Sub
        MessagesListView.Items.Clear()
        For Each Stored As String() In Phone.ReadMessages(TypeComboBox.Text)
            ' Each string array becomes one row, its elements filling the cells in order.
            MessagesListView.Items.Add(New ListViewItem(Stored))
        Next
        Phone.Close()
    End Sub

    Private Sub MessagesListView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MessagesListView.SelectedIndexChanged
        If MessagesListView.SelectedItems.Count > 0 Then
            ' Cell 4 is the message text, matching the fifth column, Message, written by
            ' SaveButton_Click.
            MessageTextBox.Text = MessagesListView.SelectedItems(0).SubItems(4).Text
        End If
    End Sub

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        ' A fresh dataset replaces MessagesDS on each save, and Messages.xml is overwritten rather
        ' than merged.
        MessagesDS = New DataSet
        MessagesDS.Tables.Add("Messages")
        For Each ColumnName As String In New String() {"Index", "Status", "Number", "Date", "Message"}
            MessagesDS.Tables("Messages").Columns.Add(ColumnName, GetType(String))
        Next
        For Each Stored As ListViewItem In MessagesListView.Items
            ' Each row is filled from the item's cell texts in column order: Index, Status,
            ' Number, Date, Message.
            MessagesDS.Tables("Messages").Rows.Add((From Cell As ListViewItem.ListViewSubItem In Stored.SubItems Select Cell.Text).ToArray)
        Next
        MessagesDS.WriteXml(Application.StartupPath & "\Messages.xml", XmlWriteMode.WriteSchema)
        MessageBox.Show("Data saved")
    End Sub
End Class
