''' <summary>
''' Tests the contact list on the shared main screen: typing rows, grouping, editing, adding a
''' custom column, managing groups, generating numbers by auto broadcasting, checking and deleting,
''' and saving imported contacts into a group. Each test clears the files it checks with Forget,
''' then drives the forms inside UI.Run. Dialogs answers each message box and hands each other modal
''' form to a driver lambda. Persisted results are read back from Contacts.xml or Groups.xml after
''' UI.Run returns, when the save has finished. Rows gives the list as Name|Phone|Group, while
''' SavedContacts gives the file as Group|Name|Phone.
''' </summary>
Public Class ContactsTests

    ''' <summary>
    ''' The file is read with its schema so the Contacts table keeps its columns, and each row
    ''' becomes "Group|Name|Phone", for example "Work|Asha Rao|9876512345".
    ''' </summary>
    Private Shared Function SavedContacts() As String()
        Dim Saved As New DataSet
        Saved.ReadXml(New StringReader(File.ReadAllText(Beside("Contacts.xml"))), XmlReadMode.ReadSchema)
        Return (From Row As DataRow In Saved.Tables("Contacts").Rows Select CStr(Row("GroupName") & "|" & Row("ContactName") & "|" & Row("PhoneNo"))).ToArray
    End Function

    ''' <summary>
    ''' Every subitem of an item is joined with "|", so a blank cell still shows as an empty field:
    ''' an auto-broadcast row with name "-" and no group gives "-|9876512345|".
    ''' </summary>
    Private Shared Function Rows() As String()
        Return (From Item As ListViewItem In Main.ContactsListView.Items Select String.Join("|", From Cell As ListViewItem.ListViewSubItem In Item.SubItems Select Cell.Text)).ToArray
    End Function

    <Fact>
    Public Sub SavedGroupComesBackChecked()
        Forget("Contacts.xml")
        UI.Run(Sub()
                   TypeContacts("Family", {"Asha", "9876512345"}, {"Ravi", "9812300011"})
                   ' A further OK with nothing new typed is refused with the phone number message,
                   ' and the two saved rows are then written out with "Data saved".
                   Assert.Equal({"Phone No should be filled"}, Dialogs(AddressOf Main.ContactsOKButton.PerformClick))
                   Assert.Equal({"Data saved"}, Dialogs(AddressOf Main.SaveContactsButton.PerformClick))
                   Main.ToolStripButton9.PerformClick()
                   Main.ListView1.Items(1).Selected = True
                   Main.ListView1.Items(0).Selected = True
                   Main.GroupComboBox.Text = "Family"
                   Main.GroupContactsButton.PerformClick()
                   ' After a new empty list, GroupContactsButton brings back both saved Family
                   ' rows, and both come back checked.
                   Assert.Equal({"Asha|9876512345|Family", "Ravi|9812300011|Family"}, Rows)
                   Assert.Equal(2, Main.ContactsListView.CheckedItems.Count)
                   Main.GroupComboBox.Text = "Nobody"
                   ' A group with no contacts gives a message and leaves ToolStripButton11
                   ' disabled.
                   Assert.Equal({"No contacts found"}, Dialogs(AddressOf Main.GroupContactsButton.PerformClick))
                   Assert.False(Main.ToolStripButton11.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub EditedContactIsSaved()
        Forget("Contacts.xml")
        UI.Run(Sub()
                   TypeContacts("Work", {"Asha", "9876512345"})
                   Main.ContactsListView.Items(0).Selected = True
                   ' The double click goes through the protected OnDoubleClick method, as a user's
                   ' double click does, and loads the selected row into the panel's boxes; OK then
                   ' replaces that row instead of adding a second one.
                   Raise(Main.ContactsListView, "OnDoubleClick", EventArgs.Empty)
                   Dim Boxes As List(Of TextBox) = Main.ControlsPanel.Controls.OfType(Of TextBox).ToList
                   Assert.Equal("Asha", Boxes(0).Text)
                   Boxes(0).Text = "Asha Rao"
                   Main.ContactsOKButton.PerformClick()
                   Assert.Equal({"Asha Rao|9876512345|Work"}, Rows)
                   Dialogs(AddressOf Main.SaveContactsButton.PerformClick)
               End Sub)
        ' Contacts.xml is checked only after UI.Run has returned, so the save has already been
        ' written.
        Assert.Equal({"Work|Asha Rao|9876512345"}, SavedContacts)
    End Sub

    <Fact>
    Public Sub NewColumnAddsAColumnABoxAndAVariable()
        UI.Run(Sub()
                   Main.ToolStripButton9.PerformClick()
                   Main.VariablesToolStripDropDownButton.DropDownItems.Clear()
                   ' Opening and closing the drop-down refills the cleared menu; index 2 follows
                   ' the Name and Phone No entries and opens frmNewColumnCreation.
                   Main.VariablesToolStripDropDownButton.ShowDropDown()
                   Main.VariablesToolStripDropDownButton.HideDropDown()
                   ' A reference to the item is kept because the entry at index 2 changes once a
                   ' column is added.
                   Dim NewColumn As ToolStripItem = Main.VariablesToolStripDropDownButton.DropDownItems(2)
                   Dim Column = Function(Name As String) Sub(Form As Form)
                                                        CType(Form, frmNewColumnCreation).ColumnNameTextBox.Text = Name
                                                        CType(Form, frmNewColumnCreation).CreateButton.PerformClick()
                                                        Form.Close()
                                                    End Sub
                   ' "Name" already exists as a column and is refused with a message, while "City"
                   ' is accepted silently.
                   Assert.Equal({"Enter a new column name"}, Dialogs(AddressOf NewColumn.PerformClick, Column("Name")))
                   Assert.Empty(Dialogs(AddressOf NewColumn.PerformClick, Column("City")))
                   ' The new column comes after Group, but it gets a box after the Name and Phone
                   ' No boxes, since Group has no box.
                   Assert.Equal({"Name", "Phone No", "Group", "City"}, From Header As ColumnHeader In Main.ContactsListView.Columns Select Header.Text)
                   Assert.Equal({"Name", "Phone No", "City"}, From Box As TextBox In Main.ControlsPanel.Controls.OfType(Of TextBox)() Select CStr(Box.Tag))
                   Main.RichTextBox1.Text = ""
                   ' Index 2 is now the City variable, and clicking it inserts "<City>" into the
                   ' message text.
                   Main.VariablesToolStripDropDownButton.DropDownItems(2).PerformClick()
                   Assert.Equal("<City>", Main.RichTextBox1.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub GroupsAreCreatedAndRemoved()
        Forget("Groups.xml")
        Dim Group = Function(Name As String, Remove As Boolean) Sub(Form As Form)
                                                                     Dim Groups As GroupsForm = Form
                                                                     Groups.NameTextBox.Text = Name
                                                                     Call If(Remove, Groups.RemoveButton, Groups.SaveButton).PerformClick()
                                                                     Form.Close()
                                                                 End Sub
        UI.Run(Sub()
                   Dialogs(AddressOf Main.NewGroupButton.PerformClick, Group("Friends", False))
                   Dialogs(AddressOf Main.NewGroupButton.PerformClick, Group("Office", False))
                   ' The group saved last becomes the combo box's text.
                   Assert.Equal("Office", Main.GroupComboBox.Text)
                   ' Removing asks for confirmation; Dialogs answers Yes, so Friends is removed
                   ' from Groups.xml and Office stays.
                   Assert.Equal({"Are you sure you want to remove"}, Dialogs(AddressOf Main.NewGroupButton.PerformClick, Group("Friends", True)))
               End Sub)
        Assert.DoesNotContain("Friends", File.ReadAllText(Beside("Groups.xml")))
        Assert.Contains("Office", File.ReadAllText(Beside("Groups.xml")))
    End Sub

    <Fact>
    Public Sub AutoBroadcastingAddsNumbersInSteps()
        Dim Broadcast = Function(Start As String) Sub(Form As Form)
                                                      Dim Auto As AutoBroadcastingForm = Form
                                                      Auto.StartingMobileNoTextBox.Text = Start
                                                      Auto.IncrementNoTextBox.Text = "10"
                                                      Auto.TotalNosTextBox.Text = "3"
                                                      Auto.SaveButton.PerformClick()
                                                      Form.Close()
                                                  End Sub
        UI.Run(Sub()
                   Main.ToolStripButton9.PerformClick()
                   Assert.Equal({"Starting Mobile No is required."}, Dialogs(AddressOf Main.AutoBroadcastingButton.PerformClick, Broadcast("")))
                   ' A five-digit start number is refused before any rows are added.
                   Assert.Equal({"Invalid Mobile No"}, Dialogs(AddressOf Main.AutoBroadcastingButton.PerformClick, Broadcast("98765")))
                   Dialogs(AddressOf Main.AutoBroadcastingButton.PerformClick, Broadcast("9876512345"))
                   ' The start is 9876512345, the step is 10 and the count is 3, giving
                   ' 9876512345, 9876512355 and 9876512365, each named "-" with an empty group.
                   Assert.Equal({"-|9876512345|", "-|9876512355|", "-|9876512365|"}, Rows)
                   Main.ToolStripButton9.PerformClick()
                   Dialogs(AddressOf Main.AutoBroadcastingButton.PerformClick, Broadcast("0987699990"))
                   ' The leading zero and the ten-digit width are kept through the carry:
                   ' 0987699990 + 10 gives 0987700000, and + 20 gives 0987700010.
                   Assert.Equal({"-|0987699990|", "-|0987700000|", "-|0987700010|"}, Rows)
               End Sub)
    End Sub

    <Fact>
    Public Sub CheckUncheckDeleteAndNew()
        UI.Run(Sub()
                   TypeContacts("Family", {"Asha", "9876512345"}, {"Ravi", "9812300011"})
                   ClickLink(Main.UnCheckAllLinkLabel)
                   Assert.Equal(0, Main.ContactsListView.CheckedItems.Count)
                   ClickLink(Main.CheckAllLinkLabel)
                   Assert.Equal(2, Main.ContactsListView.CheckedItems.Count)
                   ' The context menu is attached to the list here, and Delete removes the
                   ' selected row, Asha, leaving only Ravi.
                   Main.ContactsListView.ContextMenuStrip = Main.ContextMenuStrip1
                   Main.ContactsListView.Items(0).Selected = True
                   Main.DeleteToolStripMenuItem.PerformClick()
                   Assert.Equal({"Ravi|9812300011|Family"}, Rows)
                   Main.ToolStripButton9.PerformClick()
                   Assert.Empty(Rows)
                   ' After a new list, the variables menu holds only Name and Phone No, whatever
                   ' columns earlier tests added.
                   Assert.Equal({"Name", "Phone No"}, From Item As ToolStripItem In Main.VariablesToolStripDropDownButton.DropDownItems Select Item.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ImportedContactsAreSavedIntoAGroup()
        Forget("Contacts.xml")
        ' The driver picks the name and phone columns (an empty phone column is allowed), creates
        ' the group through a nested Dialogs on GroupsForm, and then saves. The nested call pops
        ' its own message list first, so the "Data saved" box from SaveButton goes to the outer
        ' call.
        Dim Save = Function(Group As String, Phone As String) Sub(Form As Form)
                                                 Dim Saving As ImportsSaveForm = Form
                                                 Saving.NameComboBox.Text = "Name"
                                                 Saving.PhoneNoComboBox.Text = Phone
                                                 Dialogs(AddressOf Saving.NewGroupButton.PerformClick, Sub(Groups As Form)
                                                                                                           CType(Groups, GroupsForm).NameTextBox.Text = Group
                                                                                                           CType(Groups, GroupsForm).SaveButton.PerformClick()
                                                                                                           Groups.Close()
                                                                                                       End Sub)
                                                 Saving.SaveButton.PerformClick()
                                             End Sub
        UI.Run(Sub()
                   ' The rows are typed with no group; the group is given only when saving.
                   TypeContacts("", {"Asha", "9876512345"}, {"Ravi", "9812300011"})
                   Main.ImportsSaveToolStripButton.Visible = True
                   Assert.Equal({"Data saved"}, Dialogs(AddressOf Main.ImportsSaveToolStripButton.PerformClick, Save("Imported", "Phone No")))
                   Dialogs(AddressOf Main.SaveImportContactsToolStripMenuItem.PerformClick, Save("Others", "Phone No"))
                   Dialogs(AddressOf Main.SaveImportContactsToolStripMenuItem.PerformClick, Save("No phone", ""))
               End Sub)
        ' Each of the three saves appends both rows under its own group in the order the saves
        ' were made, and the save with no phone column stores empty numbers.
        Assert.Equal({"Imported|Asha|9876512345", "Imported|Ravi|9812300011", "Others|Asha|9876512345", "Others|Ravi|9812300011", "No phone|Asha|", "No phone|Ravi|"}, SavedContacts)
    End Sub
End Class
