''' <summary>
''' Checks the main window's navigation list and message editor through their controls. Selecting a
''' navigation item must bring its panel to the front at the message panel's spot. The editor
''' toolbar buttons act on the message box's selection and on the clipboard, in the order the test
''' presses them. The variables drop-down inserts a placeholder at the caret and rebuilds its items
''' when opened empty.
''' </summary>
Public Class MainScreenTests

    <Fact>
    Public Sub EachListItemBringsItsPanelToTheFront()
        UI.Run(Sub()
                   ' Panels are listed in the order of the navigation items, so item i must raise
                   ' Panels(i).
                   Dim Panels() As Panel = {Main.ContentPanel, Main.MessagePanel, Main.PhonePanel, Main.OutBoxPanel, Main.SentPanel, Main.MessagesPanel}
                   For i As Integer = 0 To 5
                       Main.ListView1.Items(i).Selected = True
                       ' Child index 0 is the front of the z-order.
                       Assert.Equal(0, Main.Controls.GetChildIndex(Panels(i)))
                       Assert.Equal(Main.MessagePanel.Location, Panels(i).Location)
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub EditorButtonsActOnTheMessage()
        UI.Run(Sub()
                   Dim Box As RichTextBox = Main.RichTextBox1
                   Box.Text = "Hello World Now"
                   ' Selecting 6 characters from index 6 covers "World ", so the first button
                   ' removes it and leaves "Hello Now". The next button puts it back.
                   Box.Select(6, 6)
                   Main.ToolStripButton1.PerformClick()
                   Assert.Equal("Hello Now", Box.Text)
                   Main.ToolStripButton3.PerformClick()
                   ' Trailing line feeds are trimmed before comparing, so only the text itself is
                   ' checked.
                   Assert.Equal("Hello World Now", Box.Text.TrimEnd(ChrW(10)))
                   Main.ToolStripButton5.PerformClick()
                   Main.ToolStripButton4.PerformClick()
                   Assert.Equal("", Box.Text)
                   Main.ToolStripButton6.PerformClick()
                   Assert.Equal("Hello World Now", Box.Text.TrimEnd(ChrW(10)))
                   Main.ToolStripButton7.PerformClick()
                   Assert.Equal("", Box.Text)
                   Box.Text = "Hi"
                   Box.Select(0, 2)
                   ' "Hi" is copied, then pasted with the caret at the end, giving "HiHi".
                   Main.ToolStripButton2.PerformClick()
                   Box.Select(2, 0)
                   Main.ToolStripButton3.PerformClick()
                   Assert.Equal("HiHi", Box.Text.TrimEnd(ChrW(10)))
                   Box.Text = ""
                   ' The currency items insert their symbols at the caret one after another, "Rs."
                   ' then "$".
                   Main.RupeeToolStripMenuItem.PerformClick()
                   Main.DollerToolStripMenuItem.PerformClick()
                   Assert.Equal("Rs.$", Box.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub VariablesGoInAtTheCaretAndComeBackWhenEmptied()
        UI.Run(Sub()
                   Dim Variables As ToolStripDropDownButton = Main.VariablesToolStripDropDownButton
                   Main.ToolStripButton9.PerformClick()
                   Main.RichTextBox1.Text = "Dear , hi"
                   ' The caret sits right after "Dear", so the first variable is inserted as
                   ' "<Name>" before the comma.
                   Main.RichTextBox1.Select(5, 0)
                   Variables.DropDownItems(0).PerformClick()
                   Assert.Equal("Dear <Name>, hi", Main.RichTextBox1.Text)
                   Variables.DropDownItems.Clear()
                   ' After its items are cleared, opening the drop-down refills it with the
                   ' default three.
                   Variables.ShowDropDown()
                   Variables.HideDropDown()
                   Assert.Equal({"Name", "Phone No", "New Column"}, From Item As ToolStripItem In Variables.DropDownItems Select Item.Text)
               End Sub)
    End Sub
End Class
