Public Class PhoneTests

    ''' <summary>
    ''' Formats each saved phone as number|port|type for whole-list comparison.
    ''' </summary>
    Private Shared Function Phones() As String()
        Return (From Item As ListViewItem In Main.CommPortsListView.Items Select Item.Text & "|" & Item.SubItems(1).Text & "|" & Item.SubItems(2).Text).ToArray
    End Function

    <Fact>
    Public Sub PhonesAreSavedChangedAndDeleted()
        UI.Run(Sub()
                   ForgetPhones()
                   Main.MobileNoTextBox.Text = ""
                   ' The guards fire in order: Mobile No, then Comm Port, then Mobile Type. Each
                   ' is tested with only that field missing.
                   Assert.Equal({"Mobile No should be filled"}, Dialogs(AddressOf Main.SavePhoneButton.PerformClick))
                   Main.MobileNoTextBox.Text = "9000000001"
                   Main.CommPortComboBox.Text = ""
                   Assert.Equal({"Comm Port should be filled"}, Dialogs(AddressOf Main.SavePhoneButton.PerformClick))
                   Main.CommPortComboBox.Text = "/dev/ttyUSB0"
                   Main.MobileTypeComboBox.SelectedIndex = -1
                   Assert.Equal({"Mobile Type should be selected"}, Dialogs(AddressOf Main.SavePhoneButton.PerformClick))
                   Main.MobileTypeComboBox.Text = "GSM"
                   Main.SavePhoneButton.PerformClick()
                   Main.MobileNoTextBox.Text = "9000000002"
                   Main.CommPortComboBox.Text = "/dev/ttyUSB1"
                   Main.SavePhoneButton.PerformClick()
                   ' Selecting a saved phone loads its fields into the editor. Saving the same
                   ' number with type CDMA then changes that entry instead of adding one.
                   Main.CommPortsListView.Items(0).Selected = True
                   Assert.Equal("/dev/ttyUSB0", Main.CommPortComboBox.Text)
                   Main.MobileTypeComboBox.Text = "CDMA"
                   Main.SavePhoneButton.PerformClick()
                   Main.MobileNoTextBox.Text = "9000000002"
                   Main.DeleteButton.PerformClick()
                   ' After 9000000002 is deleted, only the changed first phone remains.
                   Assert.Equal({"9000000001|/dev/ttyUSB0|CDMA"}, Phones)
                   Main.MobileNoTextBox.Text = "123"
                   ' Delete needs the entered number to match a saved phone.
                   Assert.Equal({"Mobile No should be a saved phone"}, Dialogs(AddressOf Main.DeleteButton.PerformClick))
               End Sub)
        ' Ports.xml keeps the change and no longer holds the deleted number.
        Assert.Contains("CDMA", File.ReadAllText(Beside("Ports.xml")))
        Assert.DoesNotContain("9000000002", File.ReadAllText(Beside("Ports.xml")))
    End Sub

    <Fact>
    Public Sub PhoneBookIsReadIntoContactsAndSaved()
        Forget("Contacts.xml")
        Using Phone As New Phone
            UI.Run(Sub()
                       Main.ListView1.Items(2).Selected = True
                       Phone.Register("9000000003", "GSM")
                       Main.ToolStripButton9.PerformClick()
                       Main.GroupComboBox.Text = "SIM"
                       Main.ListView1.Items(0).Selected = True
                       Choose(Main.MobilePBComboBox, Main.MobilePBComboBox.Items.Count - 1)
                       ' All three phone-book entries come in under the group typed into
                       ' GroupComboBox, with numbers kept as read, including the +91 prefix, and
                       ' every entry checked.
                       Assert.Equal({"Asha|9876512345|SIM", "Ravi|+919812300011|SIM", "Meena|9000012345|SIM"}, From Item As ListViewItem In Main.ContactsListView.Items Select Item.Text & "|" & Item.SubItems(1).Text & "|" & Item.SubItems(2).Text)
                       Assert.Equal(3, Main.ContactsListView.CheckedItems.Count)
                       Dialogs(AddressOf Main.SaveContactsButton.PerformClick)
                   End Sub)
        End Using
        ' Contacts.xml was cleared first, so exactly three SIM group entries show that every
        ' checked contact was saved.
        Assert.Equal(3, Regex.Matches(File.ReadAllText(Beside("Contacts.xml")), "<GroupName>SIM</GroupName>").Count)
    End Sub

    <Fact>
    Public Sub StoredMessagesAreListedShownAndSaved()
        Forget("Messages.xml")
        Using Phone As New Phone
            UI.Run(Sub()
                       ForgetPhones()
                       Phone.Register("9000000004", "GSM")
                       Main.ListView1.Items(5).Selected = True
                       Main.MessagesListView.Items.Clear()
                       Main.MobileMSComboBox.SelectedIndex = -1
                       Choose(Main.TypeComboBox, 0)
                       ' With no phone chosen, choosing a type lists nothing.
                       Assert.Equal(0, Main.MessagesListView.Items.Count)
                       Choose(Main.MobileMSComboBox, Main.MobileMSComboBox.Items.Count - 1)
                       ' Each row shows index, status, number, timestamp and text. The stored
                       ' unsent message has an empty timestamp.
                       Assert.Equal({"1|REC UNREAD|+919876500001|26/12/14,09:30:00+22|Meeting at 10", "2|REC READ|+919876500002|26/12/13,18:05:12+22|Order shipped", "3|STO UNSENT|9000012345||Call me back"},
                                    From Item As ListViewItem In Main.MessagesListView.Items Select String.Join("|", From Cell As ListViewItem.ListViewSubItem In Item.SubItems Select Cell.Text))
                       Main.MessagesListView.Items(1).Selected = True
                       Assert.Equal("Order shipped", Main.MessageTextBox.Text)
                       Assert.Equal({"Data saved"}, Dialogs(AddressOf Main.SaveButton.PerformClick))
                       Choose(Main.TypeComboBox, 1)
                       Assert.Equal(0, Main.MessagesListView.Items.Count)
                   End Sub)
        End Using
        Dim Saved As New DataSet
        ' The saved file is read with its schema and holds every listed message in order.
        Saved.ReadXml(New StringReader(File.ReadAllText(Beside("Messages.xml"))), XmlReadMode.ReadSchema)
        Assert.Equal({"Meeting at 10", "Order shipped", "Call me back"}, From Row As DataRow In Saved.Tables("Messages").Rows Select Row("Message"))
    End Sub
End Class
