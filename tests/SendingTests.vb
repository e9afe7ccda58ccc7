Imports SMSSending.SMS.Encoder

Public Class SendingTests

    ''' <summary>
    ''' Builds a single-part PDU with message reference 0, so the output depends only on number,
    ''' text and coding.
    ''' </summary>
    Private Shared Function PDU(ByVal Number As String, ByVal Text As String, Optional ByVal Coding As SMS.ENUM_TP_DCS = SMS.ENUM_TP_DCS.DefaultAlphabet) As String
        Dim Message As New SMS With {.TP_Destination_Address = Number, .TP_Data_Coding_Scheme = Coding, .TP_Message_Reference = 0, .TP_User_Data = Text}
        Return Message.GetSMSPDUCode
    End Function

    <Fact>
    Public Sub EncoderPacksTheDefaultAlphabetAndItsEscapes()
        Assert.Equal("00010005912143F500000AE8329BFD4697D9EC37", PDU("+12345", "hellohello"))
        ' "{" is escape 27 then 40, "$" is 2: septets 1B, 28, 02 pack into 1B 94 00.
        Assert.Equal("000100048121430000031B9400", PDU("1234", "{$"))
        ' "£" is septet 1 and "@" is 0: 01 00.
        Assert.Equal("000100048121430000020100", PDU("1234", "£@"))
    End Sub

    <Fact>
    Public Sub EncoderWritesUCS2BigEndian()
        Assert.Equal("0001000481214300080C041F04400438043204350442", PDU("1234", "Привет", SMS.ENUM_TP_DCS.UCS2))
    End Sub

    <Fact>
    Public Sub LongTextGoesInPartsWithAConcatenationHeader()
        Dim Message As New ConcatenatedShortMessage With {.TP_Destination_Address = "1234", .TP_Data_Coding_Scheme = SMS.ENUM_TP_DCS.DefaultAlphabet, .TP_User_Data = New String("a"c, 160) & "b"}
        Dim Parts() As String = Message.GetEMSPDUCode
        Assert.Equal(2, Parts.Length)
        ' 7 septets of header and fill, then 153 of text; the first "a" (61) starts at bit 49.
        Assert.StartsWith("004100048121430000A0050003", Parts(0))
        ' After the 0003 header come the reference, the part count and the part number, so "02"
        ' "01" marks the first of two parts. The text then starts with the packed "a" septets.
        Assert.Equal("0201C2E1", Parts(0).Substring(28, 8))
        Assert.Equal("0202", Parts(1).Substring(28, 4))
        ' Both parts carry the same reference, which is what lets a receiver join them.
        Assert.Equal(Parts(0).Substring(26, 2), Parts(1).Substring(26, 2))
        ' 161 characters split as 153 and 8, so the second part's length is 7 header-and-fill
        ' septets plus 8.
        Assert.Equal(7 + 8, Convert.ToInt32(Parts(1).Substring(18, 2), 16))
    End Sub

    <Fact>
    Public Sub SMSClassSendsThroughThePhoneOrGivesItsError()
        Using Phone As New Phone, Refusing As New Phone(True)
            Dim Sender As New SMS_ClassLibrary.SMSClass(Phone.Port, SMS_ClassLibrary.PhoneType.GSM)
            Assert.Equal("Sent", Sender.SendSMS("Price {10} $", "+919876512345", "x"))
            ' 170 characters split into 153 and 17, and the phone records them as two sends to the
            ' same number.
            Assert.Equal("Sent", Sender.SendSMS(New String("x"c, 170), "9876512345", "x"))
            Sender.Close()
            Dim Cdma As New SMS_ClassLibrary.SMSClass(Phone.Port, SMS_ClassLibrary.PhoneType.CDMA)
            Assert.Equal("Sent", Cdma.SendSMS("Plain text", "555", "x"))
            Cdma.Close()
            Assert.Equal({"+919876512345" & vbTab & "Price {10} $", "9876512345" & vbTab & New String("x"c, 153), "9876512345" & vbTab & New String("x"c, 17), "555" & vbTab & "Plain text"}, Phone.Sent)
            Dim Refused As New SMS_ClassLibrary.SMSClass(Refusing.Port, SMS_ClassLibrary.PhoneType.GSM)
            ' A refused send returns the phone's error text instead of "Sent".
            Assert.Equal("+CMS ERROR: 331", Refused.SendSMS("Hi", "555", "x"))
            Refused.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Types three contacts, unchecks Meena, clears the outbox and queues the template for contacts
    ''' option 0, which takes only the two checked contacts.
    ''' </summary>
    Private Shared Sub FillOutbox(ByVal Template As String)
        TypeContacts("Friends", {"Asha", "9876512345"}, {"Ravi", "9812300011"}, {"Meena", "9000012345"})
        Main.ContactsListView.Items(2).Checked = False
        Main.ClearOutBoxButton.PerformClick()
        Main.RichTextBox1.Text = Template
        Main.ContactsComboBox.SelectedIndex = 0
        Main.ToolStripButton11.PerformClick()
    End Sub

    <Fact>
    Public Sub SendToOutboxFillsEachCheckedContactsVariables()
        UI.Run(Sub()
                   FillOutbox("Hi <Name>, your number is <Phone No>")
                   ' The first cell (the id) is skipped, and the cell in column 3 is left out, so
                   ' each row compares on number, message, an empty column and status.
                   Dim Rows = From Item As ListViewItem In Main.OutBoxListView.Items Select String.Join("|", From Cell As ListViewItem.ListViewSubItem In Item.SubItems.Cast(Of ListViewItem.ListViewSubItem).Skip(1) Where Cell.Text <> Item.SubItems(3).Text Select Cell.Text)
                   Assert.Equal({"9876512345|Hi Asha, your number is 9876512345||Pending", "9812300011|Hi Ravi, your number is 9812300011||Pending"}, Rows)
                   ' Outbox ids follow on from each other.
                   Assert.Equal(CInt(Main.OutBoxListView.Items(0).Text) + 1, CInt(Main.OutBoxListView.Items(1).Text))
                   Main.ContactsComboBox.SelectedIndex = 1
                   Main.ToolStripButton11.PerformClick()
                   ' The first click queued 2 rows. Option 1 adds 3 more, which includes the
                   ' unchecked contact, for 5.
                   Assert.Equal(5, Main.OutBoxListView.Items.Count)
                   Main.RichTextBox1.Text = ""
                   ' An empty message is refused and adds no rows.
                   Assert.Equal({"Write a message and choose the contacts to send it to"}, Dialogs(AddressOf Main.ToolStripButton11.PerformClick))
                   Assert.Equal(5, Main.OutBoxListView.Items.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub OutboxShowsAMessageAndClears()
        UI.Run(Sub()
                   FillOutbox("Hello <Name>")
                   Main.OutBoxListView.Items(1).Selected = True
                   Assert.Equal("Hello Ravi", Main.OutBoxMessageTextBox.Text)
                   Main.ClearOutBoxButton.PerformClick()
                   Assert.Equal(0, Main.OutBoxListView.Items.Count)
               End Sub)
    End Sub

    ''' <summary>
    ''' Registers a phone, opens the outbox panel, picks the last phone listed, which is the one
    ''' just registered, and sends.
    ''' </summary>
    Private Shared Sub SendNow(ByVal Phone As Phone)
        Phone.Register("9000000001", "GSM")
        Main.ListView1.Items(3).Selected = True
        Main.MobileComboBox.SelectedIndex = Main.MobileComboBox.Items.Count - 1
        Main.SendNowToolStripButton.PerformClick()
    End Sub

    <Fact>
    Public Sub SendNowSendsEveryRowAndLogsTheDay()
        ' The day's log is named day-monthname-year.xml and is deleted first, so only this test's
        ' rows are counted.
        Dim DayFile As String = Beside("SentList\" & Now.Day & "-" & MonthName(Now.Month) & "-" & Now.Year & ".xml")
        File.Delete(DayFile)
        Using Phone As New Phone
            UI.Run(Sub()
                       ' An empty outbox writes a day file without rows, which the next send reads.
                       Main.ClearOutBoxButton.PerformClick()
                       SendNow(Phone)
                       FillOutbox("Hi <Name>")
                       ForgetPhones()
                       Main.ListView1.Items(3).Selected = True
                       ' With the saved phones forgotten, Send Now is refused until a mobile is
                       ' chosen.
                       Assert.Equal({"Mobile should be selected"}, Dialogs(AddressOf Main.SendNowToolStripButton.PerformClick))
                       SendNow(Phone)
                       Assert.All(Main.OutBoxListView.Items.Cast(Of ListViewItem), Sub(Item) Assert.Equal("Success", Item.SubItems(5).Text))
                       Assert.NotEqual("", Main.OutBoxListView.Items(0).SubItems(4).Text)
                       ' Every sent outbox row appears in the sent list under the same id.
                       Assert.Equal((From Row As ListViewItem In Main.OutBoxListView.Items Select Row.Text), From Sent As ListViewItem In Main.SentListView.Items Select Sent.Text)
                   End Sub)
            Assert.Equal({"9876512345" & vbTab & "Hi Asha", "9812300011" & vbTab & "Hi Ravi"}, Phone.Sent)
        End Using
        Dim Day As New DataSet
        Day.ReadXml(New StringReader(File.ReadAllText(DayFile)))
        Assert.Equal({"Success", "Success"}, From Row As DataRow In Day.Tables(0).Rows Select Row("Status"))
        UI.Run(Sub()
                   Main.tDateTimePicker.Value = Now
                   ' Status option 2 finds none of today's successful rows, while option 0 lists
                   ' both and the counters agree.
                   Main.StatusComboBox.SelectedIndex = 2
                   Main.ShowButton.PerformClick()
                   Assert.Equal(0, Main.SentListView.Items.Count)
                   Main.StatusComboBox.SelectedIndex = 0
                   Main.ShowButton.PerformClick()
                   Assert.Equal(2, Main.SentListView.Items.Count)
                   Assert.Equal("Success: 2", Main.SuccessLabel.Text)
                   Assert.Equal("Fail: 0", Main.FailLabel.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub SendNowMarksRefusedRowsFailed()
        Using Phone As New Phone(True)
            UI.Run(Sub()
                       FillOutbox("Hi <Name>")
                       ForgetPhones()
                       SendNow(Phone)
                       ' A refused send still completes the run, and each row shows the phone's
                       ' error text.
                       Assert.All(Main.OutBoxListView.Items.Cast(Of ListViewItem), Sub(Item) Assert.Equal("+CMS ERROR: 331", Item.SubItems(4).Text))
                       Assert.Equal("Sent Completed", Main.ToolStripStatusLabel1.Text)
                       Main.StatusComboBox.SelectedIndex = 2
                       Main.ShowButton.PerformClick()
                       ' The day's log is not cleared here and may already hold rows, so only a
                       ' lower bound is checked.
                       Assert.True(Main.SentListView.Items.Count >= 2)
                   End Sub)
        End Using
    End Sub
End Class
