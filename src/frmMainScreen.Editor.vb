' Backs the main SMS screen: it builds PDU strings for outgoing text, waits for modem replies on
' serial ports, loads port, contact and group lists from XML files beside the executable, and
' drives the message editor and contact-entry panels. Modem waits accumulate ASCII text from the
' port until a known reply token appears, and they coordinate through shared Boolean flags that
' callers must reset between waits. Form load must run before the panel switcher, because the
' switcher rebinds combo boxes to CommPortsDS, which GetCommPortsData creates. The contact panel's
' columns, entry text boxes and editor placeholders all come from the items of
' VariablesToolStripDropDownButton, so changes to those items must be followed by
' PanelControlsAdd.
Imports SMS_ClassLibrary
Imports System.Text
Imports System.IO
Imports System.IO.Ports
Imports Microsoft.Win32
Imports SMSSending.SMS.Encoder

Partial Public Class frmMainScreen
    Inherits Form

    Private Function GetPDU(ByVal DestNumber As String, _
                          ByVal DataCodingScheme As SMS.Encoder.SMS.ENUM_TP_DCS, _
                           ByVal StatusReport As Boolean, _
                           ByVal UserData As String) As String()
        ' A plain single message is built first and is replaced only when the text is too long for
        ' one PDU; IsConcatenated starts at 0, so every other coding scheme stays single whatever
        ' its length.
        SMSObject = New SMS.Encoder.SMS
        Dim IsConcatenated As Integer
        Select Case DataCodingScheme

            Case SMS.Encoder.SMS.ENUM_TP_DCS.DefaultAlphabet
                ' The limits are in characters: 160 for the default alphabet and 70 for UCS2. For
                ' example, 200 default-alphabet characters or 71 UCS2 characters switch to the
                ' concatenated encoder.
                If UserData.Length > 160 Then
                    SMSObject = New SMS.Encoder.ConcatenatedShortMessage
                    IsConcatenated = 1
                End If
            Case SMS.Encoder.SMS.ENUM_TP_DCS.UCS2
                If UserData.Length > 70 Then
                    SMSObject = New SMS.Encoder.ConcatenatedShortMessage
                    IsConcatenated = 1
                End If
        End Select
        With SMSObject
            .TP_Destination_Address = DestNumber
            .TP_Data_Coding_Scheme = DataCodingScheme
            .TP_Message_Reference = 0
            .TP_User_Data = UserData
        End With
        ' Callers always get an array: one element for a single message, otherwise whatever
        ' GetEMSPDUCode returns for the concatenated parts.
        If IsConcatenated = 0 Then
            Dim Result(0) As String
            Result(0) = SMSObject.GetSMSPDUCode
            Return Result
        Else
            Return SMSObject.GetEMSPDUCode
        End If

    End Function

    ''' <summary>
    ''' Stop flag for StartLoop and StartLoop_Testing. They loop only while it is False and set it
    ''' to True when a reply is matched, so it must be False again before the next wait. Being
    ''' Shared, it is common to every instance of the form.
    ''' </summary>
    Private Shared _ContSMS As Boolean = False

    Private Sub PortTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PortTimer.Tick

    End Sub

    ''' <summary>
    ''' Scans every serial port name on the machine and returns True if SerialPort1's configured
    ''' name is among them; with no ports present it returns False.
    ''' </summary>
    Public Function PortChecking() As Boolean
        PortChecking = False
        For Each sp As String In My.Computer.Ports.SerialPortNames
            If SerialPort1.PortName = sp Then
                PortChecking = True
            End If
        Next
    End Function

    Private Function SendSMS() As Boolean

        Try
            Dim Result As String
            ' Success is recognised only by the exact reply "Sent"; any other reply text is shown
            ' in the status bar and counts as failure.
            Result = mySMSClass.SendSMS(m_Message, m_PhoneNo, SecPassword)
            If Result = "Sent" Then
                Return True
            Else
                ToolStripStatusLabel1.Text = Result
                Return False
            End If
        Catch ex As Exception
            ' Exceptions are reported in a message box and turned into False, so callers see a
            ' single failure result.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    Private Function StartLoop() As Boolean

        Dim Response As String = Nothing

        ' VB arrays are declared by upper bound, so this buffer holds ReadBufferSize + 1 bytes,
        ' which is one more than each Read may fill.
        Dim Data(SerialPort1.ReadBufferSize) As Byte

        ' If _ContSMS is already True on entry, the loop body never runs and the function returns
        ' False without reading anything.
        Do Until _ContSMS
            Do Until SerialPort1.BytesToRead = 0
                Dim Count As Integer = SerialPort1.Read(Data, 0, SerialPort1.ReadBufferSize)

                ' Text from earlier reads is kept, so a token split across two reads is still
                ' found in the combined string.
                Response = Response & System.Text.Encoding.ASCII.GetString(Data, 0, Count)
                ' The ">" prompt is checked before "+CMGS:", so a reply holding both returns
                ' through this branch and leaves Response intact.
                If Response.Contains(">") Then
                    _ContSMS = True
                    Return True
                End If
                If Response.Contains("+CMGS:") Then
                    _ContSMS = True
                    Response = String.Empty
                    ReDim Data(SerialPort1.ReadBufferSize)
                    Return True
                End If
                ' An error reply ends the wait with False.
                If Response.Contains("ERROR") Then Return False
            Loop
        Loop

        Return False
    End Function

    Private Function StartLoop_Testing() As Boolean

        Dim Response As String = Nothing
        Dim Data(SerialPort1.ReadBufferSize) As Byte
        ' The timeout is counted in clock minutes: starting at minute 59 gives (59 + 2) Mod 60 =
        ' 1, so the wait ends when the clock shows minute 1.
        Dim Min As Integer = Date.Now.Minute
        Do Until _ContSMS
            Do Until SerialPort1.BytesToRead = 0
                Dim Count As Integer = SerialPort1.Read(Data, 0, SerialPort1.ReadBufferSize)

                Response = Response & System.Text.Encoding.ASCII.GetString(Data, 0, Count)

                ' The whole accumulated reply is appended on each read with a timestamp, so
                ' earlier text repeats in the log.
                TestingTextBox.Text &= Response & Date.Now & vbCrLf

                If Response.Contains(">") Then
                    _ContSMS = True
                    Return True
                End If
                If Response.Contains("+CMGS:") Then
                    _ContSMS = True
                    Response = String.Empty
                    ReDim Data(SerialPort1.ReadBufferSize)
                    Return True
                End If
            Loop
            ' The test runs only after the port has been drained, and it needs the current minute
            ' to equal the target exactly.
            If (Min + 2) Mod 60 = Date.Now.Minute Then
                Response = String.Empty
                _ContSMS = False
                Return False
            End If
        Loop
    End Function

    Private Sub GetCommPortsData()
        CommPortsDS = New DataSet
        ' The file must contain a table named "Ports" with MobileNo, CommPort and MobileType
        ' columns, because everything below reads those names.
        If File.Exists(Application.StartupPath & "\Ports.xml") Then
            CommPortsDS.ReadXml(New IO.StringReader(IO.File.ReadAllText(Application.StartupPath & "\Ports.xml")), XmlReadMode.ReadSchema)
        Else
            ' With no file, an empty table with the same three string columns is built, so the
            ' list view and combo boxes still bind with no rows.
            CommPortsDS.Tables.Add("Ports")
            CommPortsDS.Tables("Ports").Columns.Add("MobileNo", GetType(String))
            CommPortsDS.Tables("Ports").Columns.Add("CommPort", GetType(String))
            CommPortsDS.Tables("Ports").Columns.Add("MobileType", GetType(String))
        End If

        CommPortsListView.Items.Clear()
        For Each CommPortRow As DataRow In CommPortsDS.Tables("Ports").Rows
            Dim CommComboBoxItem As ListViewItem = CommPortsListView.Items.Add(CommPortRow("MobileNo"))
            CommComboBoxItem.SubItems.Add(CommPortRow("CommPort"))
            CommComboBoxItem.SubItems.Add(CommPortRow("MobileType"))
        Next
        ' Both combo boxes bind to the same table, showing the number and yielding the port name
        ' as the value; SelectedIndex -1 leaves no port preselected.
        MobilePBComboBox.DataSource = CommPortsDS.Tables("Ports")
        MobilePBComboBox.DisplayMember = "MobileNo"
        MobilePBComboBox.ValueMember = "CommPort"
        MobilePBComboBox.SelectedIndex = -1
        MobileMSComboBox.DataSource = CommPortsDS.Tables("Ports")
        MobileMSComboBox.DisplayMember = "MobileNo"
        MobileMSComboBox.ValueMember = "CommPort"
        MobileMSComboBox.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Each call replaces ContactsDS with a fresh DataSet, either read from Contacts.xml with its
    ''' schema or built as an empty "Contacts" table of three string columns.
    ''' </summary>
    Private Sub GetContactsData()
        ContactsDS = New DataSet
        If File.Exists(Application.StartupPath & "\Contacts.xml") Then
            ContactsDS.ReadXml(New IO.StringReader(IO.File.ReadAllText(Application.StartupPath & "\Contacts.xml")), XmlReadMode.ReadSchema)
        Else
            ContactsDS.Tables.Add("Contacts")
            ContactsDS.Tables("Contacts").Columns.Add("ContactName", GetType(String))
            ContactsDS.Tables("Contacts").Columns.Add("PhoneNo", GetType(String))
            ContactsDS.Tables("Contacts").Columns.Add("GroupName", GetType(String))
        End If
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, _
                                               ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        If ListView1.SelectedItems.Count <= 0 Then
            Exit Sub
        End If
        ' Each item index of ListView1 picks which panel comes to the front, so the list's item
        ' order must match these cases.
        Select Case ListView1.SelectedItems(0).Index
            Case 0
                Application.DoEvents()
                ContentPanel.BringToFront()
                ' The contacts panel reloads Contacts.xml each time it is shown and rebinds the
                ' port combo box with nothing selected.
                GetContactsData()
                MobilePBComboBox.DataSource = CommPortsDS.Tables("Ports")
                MobilePBComboBox.DisplayMember = "MobileNo"
                MobilePBComboBox.ValueMember = "CommPort"
                MobilePBComboBox.SelectedIndex = -1

            Case 1
                MessagePanel.BringToFront()

            Case 2
                PhonePanel.BringToFront()

            Case 3
                ' The outbox combo box is bound only when its panel is chosen, so CommPortsDS must
                ' already exist, as frmMainScreen_Load ensures.
                MobileComboBox.DataSource = CommPortsDS.Tables("Ports")
                MobileComboBox.DisplayMember = "MobileNo"
                MobileComboBox.ValueMember = "CommPort"
                OutBoxPanel.BringToFront()

            Case 4
                SentPanel.BringToFront()

            Case 5
                MessagesPanel.BringToFront()
        End Select
    End Sub

    Private Function StartPortChecking(ByVal Port As SerialPort) As Boolean

        Dim Response As String = Nothing

        Dim Data(Port.ReadBufferSize) As Byte
        ' The wait is about three seconds, measured on the clock's seconds: starting at 58 gives
        ' 58 + 3 - 60 = 1, and starting at 20 gives 23.
        Dim EndSecond As Int16 = Date.Now.Second
        If EndSecond > 56 Then
            EndSecond = EndSecond + 3 - 60
        Else
            EndSecond = EndSecond + 3
        End If

        ' This works like StartLoop but uses _PortContSMS and succeeds on a "+CPIN:" reply, so
        ' that flag must be False before each check.
        Do Until _PortContSMS
            Do Until Port.BytesToRead = 0
                Dim Count As Integer = Port.Read(Data, 0, Port.ReadBufferSize)

                Response = Response & System.Text.Encoding.ASCII.GetString(Data, 0, Count)
                If Response.Contains("+CPIN:") Then
                    _PortContSMS = True
                    Response = String.Empty
                    ReDim Data(Port.ReadBufferSize)
                    Return True
                End If
            Loop
            ' Exact equality is required, so the deadline is tested only between drains of the
            ' port's input.
            If Date.Now.Second = EndSecond Then
                Response = String.Empty
                _PortContSMS = False
                Return False
            End If
        Loop
    End Function

    Private Sub PanelControlsAdd()
        Dim YLocation As Int16 = 17
        Dim ControlFound As Boolean = False
        ' First pass: each variable item, except the "New Column" command, gets a ContactsListView
        ' column unless a header with the same text already exists, so repeated calls add no
        ' duplicates.
        For Each tsitem As ToolStripItem In VariablesToolStripDropDownButton.DropDownItems
            ControlFound = False
            For Each ColHead As ColumnHeader In ContactsListView.Columns
                If ColHead.Text = tsitem.Text Then
                    ControlFound = True
                End If
            Next
            If Not ControlFound And tsitem.Text <> "New Column" Then
                ContactsListView.Columns.Add(tsitem.Text)
            End If
        Next

        ' Second pass: the entry panel is rebuilt from scratch with one label and text box per
        ' variable. Rows are 26 pixels apart starting at 17, so Name and Phone No land at 17 and
        ' 43, with each text box 3 pixels higher.
        ControlsPanel.Controls.Clear()
        For Each Item As ToolStripItem In VariablesToolStripDropDownButton.DropDownItems
            If Item.Text <> "New Column" Then
                Dim lab As New Label
                lab.AutoSize = False
                lab.Font = New Font(Me.Font.FontFamily, 10, FontStyle.Regular)
                lab.ForeColor = Color.White
                lab.Location = New Drawing.Point(12, YLocation)
                lab.Size = New Drawing.Size(126, 18)

                lab.Text = Item.Text
                Dim Txt As New TextBox
                ' The Tag carries the variable name; ClearandFocus matches it to find the first
                ' variable's box.
                Txt.Tag = Item.Text
                Txt.Text = ""
                Txt.Font = New Font(Me.Font.FontFamily, 10, FontStyle.Regular)

                Txt.Location = New Drawing.Point(144, YLocation - 3)

                Txt.Size = New Drawing.Size(204, 20)

                ControlsPanel.Controls.Add(lab)
                ControlsPanel.Controls.Add(Txt)
                YLocation += 26
            End If
        Next
    End Sub

    Private Sub PanelsVisible(ByVal VisiblePanel As Panel)
        VisiblePanel.Visible = True
    End Sub

    Public Sub ToolStripVariables_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The sender is read late-bound. "New Column" opens a dialog that gets the drop-down
        ' button itself, then the entry panel is rebuilt to show any items it added.
        If sender.text = "New Column" Then
            Dim frm As New frmNewColumnCreation
            frm.Variables = VariablesToolStripDropDownButton
            frm.ShowDialog()
            frm.Dispose()
            PanelControlsAdd()
        Else
            ' Any other variable inserts a placeholder such as "<Name>" at the caret, replacing
            ' the current selection.
            RichTextBox1.SelectedText = "<" & sender.text & ">"
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        RichTextBox1.Cut()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        RichTextBox1.Copy()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        RichTextBox1.Paste()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Cutting and then clearing the clipboard removes the selection without leaving it on the
        ' clipboard, and this also discards whatever the clipboard held before.
        RichTextBox1.Cut()
        Windows.Forms.Clipboard.Clear()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        RichTextBox1.SelectAll()
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        RichTextBox1.Undo()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        RichTextBox1.Redo()
    End Sub

    Private Sub RupeeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RupeeToolStripMenuItem.Click
        RichTextBox1.SelectedText = "Rs."
    End Sub

    Private Sub DollerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DollerToolStripMenuItem.Click
        RichTextBox1.SelectedText = "$"
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        Dim frmContact As New frmContacts
        frmContact.Variables = VariablesToolStripDropDownButton
        frmContact.ShowDialog()

        ' Rebuilding needs at least one variable. Every variable item's text must name a column of
        ' ImportedData, because each column is looked up by that text.
        If VariablesToolStripDropDownButton.DropDownItems.Count > 0 Then
            ContactsListView.Items.Clear()
            ' A missing or empty import returns after the rows are cleared but before the columns
            ' are rebuilt, so the old headers stay.
            If ImportedData Is Nothing Then
                Exit Sub
            End If
            If ImportedData.Rows.Count <= 0 Then Exit Sub
            Dim ColumnWidth As Int16
            ContactsListView.Columns.Clear()
            ' The list width is shared evenly less 5 pixels: 400 pixels over 4 variables gives 95
            ' per column.
            ColumnWidth = (ContactsListView.Width / VariablesToolStripDropDownButton.DropDownItems.Count) - 5
            For i As Int16 = 0 To VariablesToolStripDropDownButton.DropDownItems.Count - 1
                ContactsListView.Columns.Add(ImportedData.Columns(VariablesToolStripDropDownButton.DropDownItems(i).Text).ColumnName, ColumnWidth)
            Next

            For Each DRow As DataRow In ImportedData.Rows
                ' Rows with no value in the first variable's column are skipped; null cells in
                ' later columns become empty sub-items. Every item and sub-item is tagged with its
                ' column header text.
                If Not IsDBNull(DRow(VariablesToolStripDropDownButton.DropDownItems(0).Text)) Then
                    Dim CLI As ListViewItem = ContactsListView.Items.Add(DRow(VariablesToolStripDropDownButton.DropDownItems(0).Text))
                    CLI.Tag = ContactsListView.Columns(0).Text
                    For i As Int16 = 1 To VariablesToolStripDropDownButton.DropDownItems.Count - 1
                        If IsDBNull(DRow(VariablesToolStripDropDownButton.DropDownItems(i).Text)) Then
                            Dim SLI As ListViewItem.ListViewSubItem = CLI.SubItems.Add("")
                            SLI.Tag = ContactsListView.Columns(i).Text

                        Else
                            Dim SLI As ListViewItem.ListViewSubItem = CLI.SubItems.Add(DRow(VariablesToolStripDropDownButton.DropDownItems(i).Text))
                            SLI.Tag = ContactsListView.Columns(i).Text
                        End If
                    Next
                End If
            Next
            ControlsPanel.Visible = False
            ContactsListView.ContextMenuStrip = ContextMenuStrip1
            ImportsSaveToolStripButton.Visible = True
        Else
            ContactsListView.ContextMenuStrip = Nothing
            ImportsSaveToolStripButton.Visible = False

        End If
    End Sub

    Private Sub VariablesToolStripDropDownButton_DropDownOpening(ByVal sender As Object, _
                                                                 ByVal e As System.EventArgs) Handles VariablesToolStripDropDownButton.DropDownOpening
        ' Defaults are restored only when the list is empty, so a list reduced to Name and Phone
        ' No gets no "New Column" entry back here.
        If VariablesToolStripDropDownButton.DropDownItems.Count = 0 Then
            VariablesToolStripDropDownButton.DropDownItems.Add("Name", My.Resources.applications4, AddressOf Me.ToolStripVariables_Click)
            VariablesToolStripDropDownButton.DropDownItems.Add("Phone No", My.Resources.applications4, AddressOf Me.ToolStripVariables_Click)
            VariablesToolStripDropDownButton.DropDownItems.Add("New Column", My.Resources.applications4, AddressOf Me.ToolStripVariables_Click)
        End If
    End Sub

    Private Sub frmMainScreen_FormClosed(ByVal sender As Object, _
                                         ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The SMS object is closed first; End then ends the whole process at once, not just this
        ' form.
        If mySMSClass IsNot Nothing Then
            mySMSClass.Close()
        End If
        End
    End Sub

    Private Sub frmMainScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Contacts and ports load before anything else, because the panel switcher and combo boxes
        ' rely on CommPortsDS.
        GetContactsData()

        GetCommPortsData()

        Me.Text = SMSTitle
        CommPortComboBox.Items.AddRange(My.Computer.Ports.SerialPortNames.ToArray)
        StatusComboBox.SelectedIndex = 0
        VariablesToolStripDropDownButton.DropDownItems.Add("Name", My.Resources.applications4, AddressOf Me.ToolStripVariables_Click)
        VariablesToolStripDropDownButton.DropDownItems.Add("Phone No", My.Resources.applications4, AddressOf Me.ToolStripVariables_Click)
        VariablesToolStripDropDownButton.DropDownItems.Add("New Column", My.Resources.applications4, AddressOf Me.ToolStripVariables_Click)
        ContentPanel.BringToFront()
        ' All content panels share MessagePanel's position, so BringToFront alone decides which
        ' one shows.
        ContentPanel.Location = MessagePanel.Location
        OutBoxPanel.Location = MessagePanel.Location

        ' The outbox table numbers rows itself: Id starts at 1 and rises by 1 for each added row.
        OutboxDataTable = New DataTable("SentSMS")
        OutboxDataTable.Columns.Add("Id", GetType(Int32))
        OutboxDataTable.Columns.Add("To", GetType(String))
        OutboxDataTable.Columns.Add("Message", GetType(String))
        OutboxDataTable.Columns.Add("CreatedDate", GetType(String))
        OutboxDataTable.Columns.Add("SentDate", GetType(String))
        OutboxDataTable.Columns.Add("Status", GetType(String))
        OutboxDataTable.Columns(0).AutoIncrement = True
        OutboxDataTable.Columns(0).AutoIncrementSeed = 1
        OutboxDataTable.Columns(0).AutoIncrementStep = 1
        ContactsComboBox.SelectedIndex = 0
        If IO.File.Exists(Application.StartupPath & "\Groups.xml") Then
            Dim GroupsDS As New DataSet
            Dim DRow As DataRow
            ' Groups.xml is optional, but when it exists it must hold a "Groups" table with a
            ' GroupName column.
            GroupsDS.ReadXml(New IO.StringReader(IO.File.ReadAllText(Application.StartupPath & "\Groups.xml")), XmlReadMode.ReadSchema)
            For Each DRow In GroupsDS.Tables("Groups").Rows
                GroupComboBox.Items.Add(DRow("GroupName"))
            Next
        End If
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        ' Resets contact entry to a new record: fixed Name, Phone No and a zero-width Group
        ' column, and variables cut down to Name and Phone No.
        _ContactsEdit = False
        ClearandFocus()
        ControlsPanel.Visible = True

        ContactsListView.Items.Clear()

        ContactsListView.Columns.Clear()
        ContactsListView.ContextMenuStrip = Nothing

        ContactsListView.Columns.Add("Name", 182)
        ContactsListView.Columns.Add("Phone No", 100)
        ContactsListView.Columns.Add("Group", 0)

        PhoneField = "Phone No"

        VariablesToolStripDropDownButton.DropDownItems.Clear()
        VariablesToolStripDropDownButton.DropDownItems.Add("Name", My.Resources.applications4, AddressOf Me.ToolStripVariables_Click)
        VariablesToolStripDropDownButton.DropDownItems.Add("Phone No", My.Resources.applications4, AddressOf Me.ToolStripVariables_Click)
        ImportsSaveToolStripButton.Visible = False
        ' This runs after the variables are reset, so the entry boxes match the two remaining
        ' variables and the first pass adds no columns.
        PanelControlsAdd()
    End Sub

    ''' <summary>
    ''' Empties every text box in the entry panel and, when asked, focuses the one tagged with the
    ''' first variable's name; this needs at least one drop-down item whenever a text box exists.
    ''' </summary>
    Private Sub ClearandFocus(Optional ByVal ItemFocus As Boolean = True)
        For Each ctrl As Control In ControlsPanel.Controls
            If TypeOf ctrl Is TextBox Then
                ctrl.Text = ""
                If ctrl.Tag = VariablesToolStripDropDownButton.DropDownItems(0).Text Then
                    If ItemFocus Then
                        ctrl.Focus()
                    End If
                End If
            End If
        Next
    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click

    End Sub
End Class
