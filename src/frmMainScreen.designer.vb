Partial Class frmMainScreen
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Contacts")
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Message")
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Phone")
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Outbox")
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Sent Items")
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Messages")
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.RupeeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DollerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.VariablesToolStripDropDownButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ContactsComboBox = New System.Windows.Forms.ComboBox()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.MessageLabel = New System.Windows.Forms.Label()
        Me.MessagePanel = New System.Windows.Forms.Panel()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton()
        Me.ImportsSaveToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.AutoBroadcastingButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupComboBox = New System.Windows.Forms.ComboBox()
        Me.NewGroupButton = New System.Windows.Forms.Button()
        Me.GroupContactsButton = New System.Windows.Forms.Button()
        Me.SaveContactsButton = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.MobilePBComboBox = New System.Windows.Forms.ComboBox()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveImportContactsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader()
        Me.ContactsListView = New System.Windows.Forms.ListView()
        Me.CheckAllLinkLabel = New System.Windows.Forms.LinkLabel()
        Me.UnCheckAllLinkLabel = New System.Windows.Forms.LinkLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NameTextBox = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PhoneNoTextBox = New NumericControl.NumericTextBox(Me.components)
        Me.ControlsPanel = New System.Windows.Forms.Panel()
        Me.ContactsOKButton = New System.Windows.Forms.Button()
        Me.ContactsCancelButton = New System.Windows.Forms.Button()
        Me.ContentPanel = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.MobileNoTextBox = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CommPortComboBox = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.MobileTypeComboBox = New System.Windows.Forms.ComboBox()
        Me.SavePhoneButton = New System.Windows.Forms.Button()
        Me.DeleteButton = New System.Windows.Forms.Button()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader()
        Me.CommPortsListView = New System.Windows.Forms.ListView()
        Me.PhonePanel = New System.Windows.Forms.Panel()
        Me.SendNowToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton16 = New System.Windows.Forms.ToolStripButton()
        Me.ClearOutBoxButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.MobileComboBox = New System.Windows.Forms.ComboBox()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader()
        Me.OutBoxListView = New System.Windows.Forms.ListView()
        Me.OutBoxMessageTextBox = New System.Windows.Forms.TextBox()
        Me.TestingTextBox = New System.Windows.Forms.TextBox()
        Me.OutBoxPanel = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.StatusComboBox = New System.Windows.Forms.ComboBox()
        Me.ShowButton = New System.Windows.Forms.Button()
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader()
        Me.SentListView = New System.Windows.Forms.ListView()
        Me.SuccessLabel = New System.Windows.Forms.Label()
        Me.FailLabel = New System.Windows.Forms.Label()
        Me.SentPanel = New System.Windows.Forms.Panel()
        Me.MobileLabel = New System.Windows.Forms.Label()
        Me.MobileMSComboBox = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TypeComboBox = New System.Windows.Forms.ComboBox()
        Me.ColumnHeader20 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader21 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader22 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader23 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader24 = New System.Windows.Forms.ColumnHeader()
        Me.MessagesListView = New System.Windows.Forms.ListView()
        Me.MessageTextBox = New System.Windows.Forms.TextBox()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.MessagesPanel = New System.Windows.Forms.Panel()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PortTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.MessagePanel.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ControlsPanel.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        Me.PhonePanel.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.OutBoxPanel.SuspendLayout()
        Me.SentPanel.SuspendLayout()
        Me.MessagesPanel.SuspendLayout()
        Me.ListView1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(34, 22)
        Me.ToolStripButton1.Text = "Cut"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(42, 22)
        Me.ToolStripButton2.Text = "Copy"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(50, 22)
        Me.ToolStripButton3.Text = "Paste"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(58, 22)
        Me.ToolStripButton4.Text = "Delete"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripButton5.Text = "Select All"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(42, 22)
        Me.ToolStripButton6.Text = "Undo"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(42, 22)
        Me.ToolStripButton7.Text = "Redo"
        '
        'RupeeToolStripMenuItem
        '
        Me.RupeeToolStripMenuItem.Name = "RupeeToolStripMenuItem"
        Me.RupeeToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.RupeeToolStripMenuItem.Text = "Rupee"
        '
        'DollerToolStripMenuItem
        '
        Me.DollerToolStripMenuItem.Name = "DollerToolStripMenuItem"
        Me.DollerToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.DollerToolStripMenuItem.Text = "Doller"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RupeeToolStripMenuItem, Me.DollerToolStripMenuItem})
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(70, 22)
        Me.ToolStripDropDownButton1.Text = "Currency"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(10, 22)
        Me.ToolStripLabel1.Text = "|"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(10, 22)
        Me.ToolStripLabel2.Text = "|"
        '
        'VariablesToolStripDropDownButton
        '
        Me.VariablesToolStripDropDownButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.VariablesToolStripDropDownButton.Name = "VariablesToolStripDropDownButton"
        Me.VariablesToolStripDropDownButton.Size = New System.Drawing.Size(70, 22)
        Me.VariablesToolStripDropDownButton.Text = "Variables"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripButton6, Me.ToolStripButton7, Me.ToolStripLabel1, Me.ToolStripDropDownButton1, Me.ToolStripLabel2, Me.VariablesToolStripDropDownButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(636, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Message:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(330, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Send To:"
        '
        'ContactsComboBox
        '
        Me.ContactsComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ContactsComboBox.FormattingEnabled = True
        Me.ContactsComboBox.Items.AddRange(New Object() {"Checked Contacts", "All Contacts"})
        Me.ContactsComboBox.Location = New System.Drawing.Point(390, 30)
        Me.ContactsComboBox.Name = "ContactsComboBox"
        Me.ContactsComboBox.Size = New System.Drawing.Size(180, 21)
        Me.ContactsComboBox.TabIndex = 4
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox1.Location = New System.Drawing.Point(8, 58)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(620, 400)
        Me.RichTextBox1.TabIndex = 5
        Me.RichTextBox1.Text = ""
        '
        'MessageLabel
        '
        Me.MessageLabel.AutoSize = True
        Me.MessageLabel.Location = New System.Drawing.Point(8, 466)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(440, 13)
        Me.MessageLabel.TabIndex = 6
        Me.MessageLabel.Text = "Put a contact's value into the message from the Variables menu."
        '
        'MessagePanel
        '
        Me.MessagePanel.Controls.Add(Me.ToolStrip1)
        Me.MessagePanel.Controls.Add(Me.Label1)
        Me.MessagePanel.Controls.Add(Me.Label2)
        Me.MessagePanel.Controls.Add(Me.ContactsComboBox)
        Me.MessagePanel.Controls.Add(Me.RichTextBox1)
        Me.MessagePanel.Controls.Add(Me.MessageLabel)
        Me.MessagePanel.Location = New System.Drawing.Point(156, 0)
        Me.MessagePanel.Name = "MessagePanel"
        Me.MessagePanel.Size = New System.Drawing.Size(636, 516)
        Me.MessagePanel.TabIndex = 7
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(138, 22)
        Me.ToolStripButton8.Text = "ToolStripButton8"
        Me.ToolStripButton8.Visible = False
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(34, 22)
        Me.ToolStripButton9.Text = "New"
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(146, 22)
        Me.ToolStripButton10.Text = "ToolStripButton10"
        Me.ToolStripButton10.Visible = False
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(122, 22)
        Me.ToolStripButton11.Text = "Send to Outbox"
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(58, 22)
        Me.ToolStripButton12.Text = "Import"
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(146, 22)
        Me.ToolStripButton13.Text = "ToolStripButton13"
        Me.ToolStripButton13.Visible = False
        '
        'ImportsSaveToolStripButton
        '
        Me.ImportsSaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ImportsSaveToolStripButton.Name = "ImportsSaveToolStripButton"
        Me.ImportsSaveToolStripButton.Size = New System.Drawing.Size(114, 22)
        Me.ImportsSaveToolStripButton.Text = "Save Imported"
        Me.ImportsSaveToolStripButton.Visible = False
        '
        'AutoBroadcastingButton
        '
        Me.AutoBroadcastingButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.AutoBroadcastingButton.Name = "AutoBroadcastingButton"
        Me.AutoBroadcastingButton.Size = New System.Drawing.Size(146, 22)
        Me.AutoBroadcastingButton.Text = "Auto Broadcasting"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton8, Me.ToolStripButton9, Me.ToolStripButton10, Me.ToolStripButton11, Me.ToolStripButton12, Me.ToolStripButton13, Me.ImportsSaveToolStripButton, Me.AutoBroadcastingButton})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(636, 25)
        Me.ToolStrip2.TabIndex = 8
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Group:"
        '
        'GroupComboBox
        '
        Me.GroupComboBox.FormattingEnabled = True
        Me.GroupComboBox.Location = New System.Drawing.Point(56, 30)
        Me.GroupComboBox.Name = "GroupComboBox"
        Me.GroupComboBox.Size = New System.Drawing.Size(150, 21)
        Me.GroupComboBox.TabIndex = 10
        '
        'NewGroupButton
        '
        Me.NewGroupButton.Location = New System.Drawing.Point(212, 29)
        Me.NewGroupButton.Name = "NewGroupButton"
        Me.NewGroupButton.Size = New System.Drawing.Size(75, 23)
        Me.NewGroupButton.TabIndex = 11
        Me.NewGroupButton.Text = "New Group"
        Me.NewGroupButton.UseVisualStyleBackColor = True
        '
        'GroupContactsButton
        '
        Me.GroupContactsButton.Location = New System.Drawing.Point(293, 29)
        Me.GroupContactsButton.Name = "GroupContactsButton"
        Me.GroupContactsButton.Size = New System.Drawing.Size(75, 23)
        Me.GroupContactsButton.TabIndex = 12
        Me.GroupContactsButton.Text = "Load Group"
        Me.GroupContactsButton.UseVisualStyleBackColor = True
        '
        'SaveContactsButton
        '
        Me.SaveContactsButton.Location = New System.Drawing.Point(374, 29)
        Me.SaveContactsButton.Name = "SaveContactsButton"
        Me.SaveContactsButton.Size = New System.Drawing.Size(75, 23)
        Me.SaveContactsButton.TabIndex = 13
        Me.SaveContactsButton.Text = "Save"
        Me.SaveContactsButton.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(458, 34)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(83, 13)
        Me.Label12.TabIndex = 14
        Me.Label12.Text = "Phone Book:"
        '
        'MobilePBComboBox
        '
        Me.MobilePBComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MobilePBComboBox.FormattingEnabled = True
        Me.MobilePBComboBox.Location = New System.Drawing.Point(532, 30)
        Me.MobilePBComboBox.Name = "MobilePBComboBox"
        Me.MobilePBComboBox.Size = New System.Drawing.Size(96, 21)
        Me.MobilePBComboBox.TabIndex = 15
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'SaveImportContactsToolStripMenuItem
        '
        Me.SaveImportContactsToolStripMenuItem.Name = "SaveImportContactsToolStripMenuItem"
        Me.SaveImportContactsToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.SaveImportContactsToolStripMenuItem.Text = "Save Imported Contacts"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteToolStripMenuItem, Me.SaveImportContactsToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(200, 48)
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Name"
        Me.ColumnHeader2.Width = 182
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Phone No"
        Me.ColumnHeader3.Width = 100
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Group"
        Me.ColumnHeader16.Width = 0
        '
        'ContactsListView
        '
        Me.ContactsListView.CheckBoxes = True
        Me.ContactsListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader16})
        Me.ContactsListView.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ContactsListView.FullRowSelect = True
        Me.ContactsListView.HideSelection = False
        Me.ContactsListView.Location = New System.Drawing.Point(8, 58)
        Me.ContactsListView.MultiSelect = False
        Me.ContactsListView.Name = "ContactsListView"
        Me.ContactsListView.Size = New System.Drawing.Size(262, 400)
        Me.ContactsListView.TabIndex = 16
        Me.ContactsListView.UseCompatibleStateImageBehavior = False
        Me.ContactsListView.View = System.Windows.Forms.View.Details
        '
        'CheckAllLinkLabel
        '
        Me.CheckAllLinkLabel.AutoSize = True
        Me.CheckAllLinkLabel.Location = New System.Drawing.Point(8, 464)
        Me.CheckAllLinkLabel.Name = "CheckAllLinkLabel"
        Me.CheckAllLinkLabel.Size = New System.Drawing.Size(55, 13)
        Me.CheckAllLinkLabel.TabIndex = 17
        Me.CheckAllLinkLabel.TabStop = True
        Me.CheckAllLinkLabel.Text = "Check All"
        '
        'UnCheckAllLinkLabel
        '
        Me.UnCheckAllLinkLabel.AutoSize = True
        Me.UnCheckAllLinkLabel.Location = New System.Drawing.Point(80, 464)
        Me.UnCheckAllLinkLabel.Name = "UnCheckAllLinkLabel"
        Me.UnCheckAllLinkLabel.Size = New System.Drawing.Size(68, 13)
        Me.UnCheckAllLinkLabel.TabIndex = 18
        Me.UnCheckAllLinkLabel.TabStop = True
        Me.UnCheckAllLinkLabel.Text = "UnCheck All"
        '
        'Label3
        '
        Me.Label3.AutoSize = False
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(12, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(126, 18)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Name"
        '
        'NameTextBox
        '
        Me.NameTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameTextBox.Location = New System.Drawing.Point(144, 14)
        Me.NameTextBox.Name = "NameTextBox"
        Me.NameTextBox.Size = New System.Drawing.Size(204, 20)
        Me.NameTextBox.TabIndex = 20
        Me.NameTextBox.Tag = "Name"
        '
        'Label5
        '
        Me.Label5.AutoSize = False
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(12, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(126, 18)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Phone No"
        '
        'PhoneNoTextBox
        '
        Me.PhoneNoTextBox.AllowDecimal = False
        Me.PhoneNoTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PhoneNoTextBox.Location = New System.Drawing.Point(144, 40)
        Me.PhoneNoTextBox.Name = "PhoneNoTextBox"
        Me.PhoneNoTextBox.Size = New System.Drawing.Size(204, 20)
        Me.PhoneNoTextBox.TabIndex = 22
        Me.PhoneNoTextBox.Tag = "Phone No"
        '
        'ControlsPanel
        '
        Me.ControlsPanel.AutoScroll = True
        Me.ControlsPanel.BackColor = System.Drawing.Color.SteelBlue
        Me.ControlsPanel.Controls.Add(Me.Label3)
        Me.ControlsPanel.Controls.Add(Me.NameTextBox)
        Me.ControlsPanel.Controls.Add(Me.Label5)
        Me.ControlsPanel.Controls.Add(Me.PhoneNoTextBox)
        Me.ControlsPanel.Location = New System.Drawing.Point(276, 58)
        Me.ControlsPanel.Name = "ControlsPanel"
        Me.ControlsPanel.Size = New System.Drawing.Size(356, 300)
        Me.ControlsPanel.TabIndex = 23
        '
        'ContactsOKButton
        '
        Me.ContactsOKButton.Location = New System.Drawing.Point(472, 364)
        Me.ContactsOKButton.Name = "ContactsOKButton"
        Me.ContactsOKButton.Size = New System.Drawing.Size(75, 23)
        Me.ContactsOKButton.TabIndex = 24
        Me.ContactsOKButton.Text = "OK"
        Me.ContactsOKButton.UseVisualStyleBackColor = True
        '
        'ContactsCancelButton
        '
        Me.ContactsCancelButton.Location = New System.Drawing.Point(553, 364)
        Me.ContactsCancelButton.Name = "ContactsCancelButton"
        Me.ContactsCancelButton.Size = New System.Drawing.Size(75, 23)
        Me.ContactsCancelButton.TabIndex = 25
        Me.ContactsCancelButton.Text = "Cancel"
        Me.ContactsCancelButton.UseVisualStyleBackColor = True
        '
        'ContentPanel
        '
        Me.ContentPanel.Controls.Add(Me.ToolStrip2)
        Me.ContentPanel.Controls.Add(Me.Label4)
        Me.ContentPanel.Controls.Add(Me.GroupComboBox)
        Me.ContentPanel.Controls.Add(Me.NewGroupButton)
        Me.ContentPanel.Controls.Add(Me.GroupContactsButton)
        Me.ContentPanel.Controls.Add(Me.SaveContactsButton)
        Me.ContentPanel.Controls.Add(Me.Label12)
        Me.ContentPanel.Controls.Add(Me.MobilePBComboBox)
        Me.ContentPanel.Controls.Add(Me.ContactsListView)
        Me.ContentPanel.Controls.Add(Me.CheckAllLinkLabel)
        Me.ContentPanel.Controls.Add(Me.UnCheckAllLinkLabel)
        Me.ContentPanel.Controls.Add(Me.ControlsPanel)
        Me.ContentPanel.Controls.Add(Me.ContactsOKButton)
        Me.ContentPanel.Controls.Add(Me.ContactsCancelButton)
        Me.ContentPanel.Location = New System.Drawing.Point(156, 0)
        Me.ContentPanel.Name = "ContentPanel"
        Me.ContentPanel.Size = New System.Drawing.Size(636, 516)
        Me.ContentPanel.TabIndex = 26
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 12)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(76, 13)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "Mobile No:"
        '
        'MobileNoTextBox
        '
        Me.MobileNoTextBox.Location = New System.Drawing.Point(100, 9)
        Me.MobileNoTextBox.Name = "MobileNoTextBox"
        Me.MobileNoTextBox.Size = New System.Drawing.Size(160, 20)
        Me.MobileNoTextBox.TabIndex = 28
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(76, 13)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "Comm Port:"
        '
        'CommPortComboBox
        '
        Me.CommPortComboBox.FormattingEnabled = True
        Me.CommPortComboBox.Location = New System.Drawing.Point(100, 37)
        Me.CommPortComboBox.Name = "CommPortComboBox"
        Me.CommPortComboBox.Size = New System.Drawing.Size(160, 21)
        Me.CommPortComboBox.TabIndex = 30
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(8, 68)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(90, 13)
        Me.Label11.TabIndex = 31
        Me.Label11.Text = "Mobile Type:"
        '
        'MobileTypeComboBox
        '
        Me.MobileTypeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MobileTypeComboBox.FormattingEnabled = True
        Me.MobileTypeComboBox.Items.AddRange(New Object() {"GSM", "CDMA"})
        Me.MobileTypeComboBox.Location = New System.Drawing.Point(100, 65)
        Me.MobileTypeComboBox.Name = "MobileTypeComboBox"
        Me.MobileTypeComboBox.Size = New System.Drawing.Size(160, 21)
        Me.MobileTypeComboBox.TabIndex = 32
        '
        'SavePhoneButton
        '
        Me.SavePhoneButton.Location = New System.Drawing.Point(100, 94)
        Me.SavePhoneButton.Name = "SavePhoneButton"
        Me.SavePhoneButton.Size = New System.Drawing.Size(75, 23)
        Me.SavePhoneButton.TabIndex = 33
        Me.SavePhoneButton.Text = "Save"
        Me.SavePhoneButton.UseVisualStyleBackColor = True
        '
        'DeleteButton
        '
        Me.DeleteButton.Location = New System.Drawing.Point(185, 94)
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Size = New System.Drawing.Size(75, 23)
        Me.DeleteButton.TabIndex = 34
        Me.DeleteButton.Text = "Delete"
        Me.DeleteButton.UseVisualStyleBackColor = True
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Mobile No"
        Me.ColumnHeader9.Width = 150
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Comm Port"
        Me.ColumnHeader10.Width = 200
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Mobile Type"
        Me.ColumnHeader19.Width = 100
        '
        'CommPortsListView
        '
        Me.CommPortsListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader19})
        Me.CommPortsListView.FullRowSelect = True
        Me.CommPortsListView.HideSelection = False
        Me.CommPortsListView.Location = New System.Drawing.Point(8, 126)
        Me.CommPortsListView.MultiSelect = False
        Me.CommPortsListView.Name = "CommPortsListView"
        Me.CommPortsListView.Size = New System.Drawing.Size(620, 380)
        Me.CommPortsListView.TabIndex = 35
        Me.CommPortsListView.UseCompatibleStateImageBehavior = False
        Me.CommPortsListView.View = System.Windows.Forms.View.Details
        '
        'PhonePanel
        '
        Me.PhonePanel.Controls.Add(Me.Label9)
        Me.PhonePanel.Controls.Add(Me.MobileNoTextBox)
        Me.PhonePanel.Controls.Add(Me.Label8)
        Me.PhonePanel.Controls.Add(Me.CommPortComboBox)
        Me.PhonePanel.Controls.Add(Me.Label11)
        Me.PhonePanel.Controls.Add(Me.MobileTypeComboBox)
        Me.PhonePanel.Controls.Add(Me.SavePhoneButton)
        Me.PhonePanel.Controls.Add(Me.DeleteButton)
        Me.PhonePanel.Controls.Add(Me.CommPortsListView)
        Me.PhonePanel.Location = New System.Drawing.Point(156, 0)
        Me.PhonePanel.Name = "PhonePanel"
        Me.PhonePanel.Size = New System.Drawing.Size(636, 516)
        Me.PhonePanel.TabIndex = 36
        '
        'SendNowToolStripButton
        '
        Me.SendNowToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.SendNowToolStripButton.Name = "SendNowToolStripButton"
        Me.SendNowToolStripButton.Size = New System.Drawing.Size(74, 22)
        Me.SendNowToolStripButton.Text = "Send Now"
        '
        'ToolStripButton15
        '
        Me.ToolStripButton15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Size = New System.Drawing.Size(146, 22)
        Me.ToolStripButton15.Text = "ToolStripButton15"
        Me.ToolStripButton15.Visible = False
        '
        'ToolStripButton16
        '
        Me.ToolStripButton16.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton16.Name = "ToolStripButton16"
        Me.ToolStripButton16.Size = New System.Drawing.Size(146, 22)
        Me.ToolStripButton16.Text = "ToolStripButton16"
        Me.ToolStripButton16.Visible = False
        '
        'ClearOutBoxButton
        '
        Me.ClearOutBoxButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ClearOutBoxButton.Name = "ClearOutBoxButton"
        Me.ClearOutBoxButton.Size = New System.Drawing.Size(50, 22)
        Me.ClearOutBoxButton.Text = "Clear"
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SendNowToolStripButton, Me.ToolStripButton15, Me.ToolStripButton16, Me.ClearOutBoxButton})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(636, 25)
        Me.ToolStrip3.TabIndex = 37
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 34)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(55, 13)
        Me.Label10.TabIndex = 38
        Me.Label10.Text = "Mobile:"
        '
        'MobileComboBox
        '
        Me.MobileComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MobileComboBox.FormattingEnabled = True
        Me.MobileComboBox.Location = New System.Drawing.Point(60, 30)
        Me.MobileComboBox.Name = "MobileComboBox"
        Me.MobileComboBox.Size = New System.Drawing.Size(160, 21)
        Me.MobileComboBox.TabIndex = 39
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Id"
        Me.ColumnHeader4.Width = 40
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "To"
        Me.ColumnHeader5.Width = 100
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Message"
        Me.ColumnHeader6.Width = 200
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Created Date"
        Me.ColumnHeader7.Width = 120
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Sent Date"
        Me.ColumnHeader8.Width = 120
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "Status"
        Me.ColumnHeader18.Width = 60
        '
        'OutBoxListView
        '
        Me.OutBoxListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader18})
        Me.OutBoxListView.FullRowSelect = True
        Me.OutBoxListView.HideSelection = False
        Me.OutBoxListView.Location = New System.Drawing.Point(8, 58)
        Me.OutBoxListView.MultiSelect = False
        Me.OutBoxListView.Name = "OutBoxListView"
        Me.OutBoxListView.Size = New System.Drawing.Size(620, 300)
        Me.OutBoxListView.TabIndex = 40
        Me.OutBoxListView.UseCompatibleStateImageBehavior = False
        Me.OutBoxListView.View = System.Windows.Forms.View.Details
        '
        'OutBoxMessageTextBox
        '
        Me.OutBoxMessageTextBox.Location = New System.Drawing.Point(8, 364)
        Me.OutBoxMessageTextBox.Multiline = True
        Me.OutBoxMessageTextBox.Name = "OutBoxMessageTextBox"
        Me.OutBoxMessageTextBox.ReadOnly = True
        Me.OutBoxMessageTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.OutBoxMessageTextBox.Size = New System.Drawing.Size(620, 140)
        Me.OutBoxMessageTextBox.TabIndex = 41
        '
        'TestingTextBox
        '
        Me.TestingTextBox.Location = New System.Drawing.Point(8, 364)
        Me.TestingTextBox.Multiline = True
        Me.TestingTextBox.Name = "TestingTextBox"
        Me.TestingTextBox.Size = New System.Drawing.Size(620, 140)
        Me.TestingTextBox.TabIndex = 42
        Me.TestingTextBox.Visible = False
        '
        'OutBoxPanel
        '
        Me.OutBoxPanel.Controls.Add(Me.ToolStrip3)
        Me.OutBoxPanel.Controls.Add(Me.Label10)
        Me.OutBoxPanel.Controls.Add(Me.MobileComboBox)
        Me.OutBoxPanel.Controls.Add(Me.OutBoxListView)
        Me.OutBoxPanel.Controls.Add(Me.OutBoxMessageTextBox)
        Me.OutBoxPanel.Controls.Add(Me.TestingTextBox)
        Me.OutBoxPanel.Location = New System.Drawing.Point(156, 0)
        Me.OutBoxPanel.Name = "OutBoxPanel"
        Me.OutBoxPanel.Size = New System.Drawing.Size(636, 516)
        Me.OutBoxPanel.TabIndex = 43
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 13)
        Me.Label6.TabIndex = 44
        Me.Label6.Text = "Date:"
        '
        'tDateTimePicker
        '
        Me.tDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.tDateTimePicker.Location = New System.Drawing.Point(50, 8)
        Me.tDateTimePicker.Name = "tDateTimePicker"
        Me.tDateTimePicker.Size = New System.Drawing.Size(110, 20)
        Me.tDateTimePicker.TabIndex = 45
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(180, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 13)
        Me.Label7.TabIndex = 46
        Me.Label7.Text = "Status:"
        '
        'StatusComboBox
        '
        Me.StatusComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.StatusComboBox.FormattingEnabled = True
        Me.StatusComboBox.Items.AddRange(New Object() {"All", "Success", "Fail"})
        Me.StatusComboBox.Location = New System.Drawing.Point(230, 8)
        Me.StatusComboBox.Name = "StatusComboBox"
        Me.StatusComboBox.Size = New System.Drawing.Size(110, 21)
        Me.StatusComboBox.TabIndex = 47
        '
        'ShowButton
        '
        Me.ShowButton.Location = New System.Drawing.Point(356, 7)
        Me.ShowButton.Name = "ShowButton"
        Me.ShowButton.Size = New System.Drawing.Size(75, 23)
        Me.ShowButton.TabIndex = 48
        Me.ShowButton.Text = "Show"
        Me.ShowButton.UseVisualStyleBackColor = True
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Id"
        Me.ColumnHeader11.Width = 40
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "To"
        Me.ColumnHeader12.Width = 100
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Message"
        Me.ColumnHeader13.Width = 200
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Created Date"
        Me.ColumnHeader14.Width = 120
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Sent Date"
        Me.ColumnHeader15.Width = 120
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Status"
        Me.ColumnHeader17.Width = 60
        '
        'SentListView
        '
        Me.SentListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader17})
        Me.SentListView.FullRowSelect = True
        Me.SentListView.HideSelection = False
        Me.SentListView.Location = New System.Drawing.Point(8, 36)
        Me.SentListView.MultiSelect = False
        Me.SentListView.Name = "SentListView"
        Me.SentListView.Size = New System.Drawing.Size(620, 440)
        Me.SentListView.TabIndex = 49
        Me.SentListView.UseCompatibleStateImageBehavior = False
        Me.SentListView.View = System.Windows.Forms.View.Details
        '
        'SuccessLabel
        '
        Me.SuccessLabel.AutoSize = True
        Me.SuccessLabel.Location = New System.Drawing.Point(8, 484)
        Me.SuccessLabel.Name = "SuccessLabel"
        Me.SuccessLabel.Size = New System.Drawing.Size(76, 13)
        Me.SuccessLabel.TabIndex = 50
        Me.SuccessLabel.Text = "Success: 0"
        '
        'FailLabel
        '
        Me.FailLabel.AutoSize = True
        Me.FailLabel.Location = New System.Drawing.Point(120, 484)
        Me.FailLabel.Name = "FailLabel"
        Me.FailLabel.Size = New System.Drawing.Size(55, 13)
        Me.FailLabel.TabIndex = 51
        Me.FailLabel.Text = "Fail: 0"
        '
        'SentPanel
        '
        Me.SentPanel.Controls.Add(Me.Label6)
        Me.SentPanel.Controls.Add(Me.tDateTimePicker)
        Me.SentPanel.Controls.Add(Me.Label7)
        Me.SentPanel.Controls.Add(Me.StatusComboBox)
        Me.SentPanel.Controls.Add(Me.ShowButton)
        Me.SentPanel.Controls.Add(Me.SentListView)
        Me.SentPanel.Controls.Add(Me.SuccessLabel)
        Me.SentPanel.Controls.Add(Me.FailLabel)
        Me.SentPanel.Location = New System.Drawing.Point(156, 0)
        Me.SentPanel.Name = "SentPanel"
        Me.SentPanel.Size = New System.Drawing.Size(636, 516)
        Me.SentPanel.TabIndex = 52
        '
        'MobileLabel
        '
        Me.MobileLabel.AutoSize = True
        Me.MobileLabel.Location = New System.Drawing.Point(8, 12)
        Me.MobileLabel.Name = "MobileLabel"
        Me.MobileLabel.Size = New System.Drawing.Size(55, 13)
        Me.MobileLabel.TabIndex = 53
        Me.MobileLabel.Text = "Mobile:"
        '
        'MobileMSComboBox
        '
        Me.MobileMSComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MobileMSComboBox.FormattingEnabled = True
        Me.MobileMSComboBox.Location = New System.Drawing.Point(60, 8)
        Me.MobileMSComboBox.Name = "MobileMSComboBox"
        Me.MobileMSComboBox.Size = New System.Drawing.Size(160, 21)
        Me.MobileMSComboBox.TabIndex = 54
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(240, 12)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(41, 13)
        Me.Label14.TabIndex = 55
        Me.Label14.Text = "Type:"
        '
        'TypeComboBox
        '
        Me.TypeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TypeComboBox.FormattingEnabled = True
        Me.TypeComboBox.Items.AddRange(New Object() {"ALL", "REC UNREAD", "REC READ", "STO UNSENT", "STO SENT"})
        Me.TypeComboBox.Location = New System.Drawing.Point(280, 8)
        Me.TypeComboBox.Name = "TypeComboBox"
        Me.TypeComboBox.Size = New System.Drawing.Size(120, 21)
        Me.TypeComboBox.TabIndex = 56
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "Index"
        Me.ColumnHeader20.Width = 50
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "Status"
        Me.ColumnHeader21.Width = 90
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "Number"
        Me.ColumnHeader22.Width = 110
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "Date"
        Me.ColumnHeader23.Width = 140
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "Message"
        Me.ColumnHeader24.Width = 220
        '
        'MessagesListView
        '
        Me.MessagesListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader23, Me.ColumnHeader24})
        Me.MessagesListView.FullRowSelect = True
        Me.MessagesListView.HideSelection = False
        Me.MessagesListView.Location = New System.Drawing.Point(8, 36)
        Me.MessagesListView.MultiSelect = False
        Me.MessagesListView.Name = "MessagesListView"
        Me.MessagesListView.Size = New System.Drawing.Size(620, 300)
        Me.MessagesListView.TabIndex = 57
        Me.MessagesListView.UseCompatibleStateImageBehavior = False
        Me.MessagesListView.View = System.Windows.Forms.View.Details
        '
        'MessageTextBox
        '
        Me.MessageTextBox.Location = New System.Drawing.Point(8, 342)
        Me.MessageTextBox.Multiline = True
        Me.MessageTextBox.Name = "MessageTextBox"
        Me.MessageTextBox.ReadOnly = True
        Me.MessageTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.MessageTextBox.Size = New System.Drawing.Size(620, 130)
        Me.MessageTextBox.TabIndex = 58
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(8, 480)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(75, 23)
        Me.SaveButton.TabIndex = 59
        Me.SaveButton.Text = "Save"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'MessagesPanel
        '
        Me.MessagesPanel.Controls.Add(Me.MobileLabel)
        Me.MessagesPanel.Controls.Add(Me.MobileMSComboBox)
        Me.MessagesPanel.Controls.Add(Me.Label14)
        Me.MessagesPanel.Controls.Add(Me.TypeComboBox)
        Me.MessagesPanel.Controls.Add(Me.MessagesListView)
        Me.MessagesPanel.Controls.Add(Me.MessageTextBox)
        Me.MessagesPanel.Controls.Add(Me.SaveButton)
        Me.MessagesPanel.Location = New System.Drawing.Point(156, 0)
        Me.MessagesPanel.Name = "MessagesPanel"
        Me.MessagesPanel.Size = New System.Drawing.Size(636, 516)
        Me.MessagesPanel.TabIndex = 60
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 140
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.ListView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView1.HideSelection = False
        Me.ListView1.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6})
        Me.ListView1.Location = New System.Drawing.Point(0, 0)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(150, 516)
        Me.ListView1.SmallImageList = Me.ImageList1
        Me.ListView1.TabIndex = 61
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(100, 16)
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(0, 17)
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripProgressBar1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 516)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(794, 22)
        Me.StatusStrip1.TabIndex = 62
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'PortTimer
        '
        Me.PortTimer.Interval = 1000
        '
        'frmMainScreen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(794, 538)
        Me.Controls.Add(Me.MessagesPanel)
        Me.Controls.Add(Me.SentPanel)
        Me.Controls.Add(Me.OutBoxPanel)
        Me.Controls.Add(Me.PhonePanel)
        Me.Controls.Add(Me.MessagePanel)
        Me.Controls.Add(Me.ContentPanel)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmMainScreen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SMS Sending"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ListView1.ResumeLayout(False)
        Me.MessagesPanel.ResumeLayout(False)
        Me.MessagesPanel.PerformLayout()
        Me.SentPanel.ResumeLayout(False)
        Me.SentPanel.PerformLayout()
        Me.OutBoxPanel.ResumeLayout(False)
        Me.OutBoxPanel.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.PhonePanel.ResumeLayout(False)
        Me.PhonePanel.PerformLayout()
        Me.ContentPanel.ResumeLayout(False)
        Me.ContentPanel.PerformLayout()
        Me.ControlsPanel.ResumeLayout(False)
        Me.ControlsPanel.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.MessagePanel.ResumeLayout(False)
        Me.MessagePanel.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents SentPanel As System.Windows.Forms.Panel
    Friend WithEvents SentListView As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TestingTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PhoneNoTextBox As NumericControl.NumericTextBox
    Friend WithEvents NewGroupButton As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents SaveContactsButton As System.Windows.Forms.Button
    Friend WithEvents GroupContactsButton As System.Windows.Forms.Button
    Friend WithEvents UnCheckAllLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents CheckAllLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents tDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ShowButton As System.Windows.Forms.Button
    Friend WithEvents StatusComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents FailLabel As System.Windows.Forms.Label
    Friend WithEvents SuccessLabel As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommPortComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents MobileNoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents SavePhoneButton As System.Windows.Forms.Button
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
    Friend WithEvents CommPortsListView As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents MobileComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents MobileTypeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents MobilePBComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents MessagesPanel As System.Windows.Forms.Panel
    Friend WithEvents MobileMSComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents MobileLabel As System.Windows.Forms.Label
    Friend WithEvents MessagesListView As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents MessageTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ColumnHeader24 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ClearOutBoxButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents TypeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents SaveImportContactsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoBroadcastingButton As System.Windows.Forms.ToolStripButton
End Class
