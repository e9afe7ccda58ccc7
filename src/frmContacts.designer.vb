<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContacts
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmContacts))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Step1Panel = New System.Windows.Forms.Panel()
        Me.BrowseButton = New System.Windows.Forms.Button()
        Me.FilePathTextBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Step2Panel = New System.Windows.Forms.Panel()
        Me.SheetDataGridView = New System.Windows.Forms.DataGridView()
        Me.SheetComboBox = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BackButton = New System.Windows.Forms.Button()
        Me.NextButton = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Step3Panel = New System.Windows.Forms.Panel()
        Me.PhoneFieldComboBox = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DownButton = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.UpButton = New System.Windows.Forms.Button()
        Me.FieldsListView = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.StartPanel = New System.Windows.Forms.Panel()
        Me.AccessRadioButton = New System.Windows.Forms.RadioButton()
        Me.ExcelRadioButton = New System.Windows.Forms.RadioButton()
        Me.Step1AccessPanel = New System.Windows.Forms.Panel()
        Me.PasswordTextBox = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.BrowseAccessButton = New System.Windows.Forms.Button()
        Me.FilePathAccessTextBox = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Step2AccessPanel = New System.Windows.Forms.Panel()
        Me.AccessFieldsDataGridView = New System.Windows.Forms.DataGridView()
        Me.COLUMN_NAME = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TablesComboBox = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Step1Panel.SuspendLayout()
        Me.Step2Panel.SuspendLayout()
        CType(Me.SheetDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Step3Panel.SuspendLayout()
        Me.StartPanel.SuspendLayout()
        Me.Step1AccessPanel.SuspendLayout()
        Me.Step2AccessPanel.SuspendLayout()
        CType(Me.AccessFieldsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(508, 64)
        Me.Panel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(18, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(177, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Step 1 of 4 - Choose File"
        '
        'Step1Panel
        '
        Me.Step1Panel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Step1Panel.BackColor = System.Drawing.Color.Transparent
        Me.Step1Panel.Controls.Add(Me.BrowseButton)
        Me.Step1Panel.Controls.Add(Me.FilePathTextBox)
        Me.Step1Panel.Controls.Add(Me.Label2)
        Me.Step1Panel.Location = New System.Drawing.Point(21, 88)
        Me.Step1Panel.Name = "Step1Panel"
        Me.Step1Panel.Size = New System.Drawing.Size(456, 68)
        Me.Step1Panel.TabIndex = 1
        '
        'BrowseButton
        '
        Me.BrowseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BrowseButton.Location = New System.Drawing.Point(377, 15)
        Me.BrowseButton.Name = "BrowseButton"
        Me.BrowseButton.Size = New System.Drawing.Size(75, 26)
        Me.BrowseButton.TabIndex = 2
        Me.BrowseButton.Text = "&Browse..."
        Me.BrowseButton.UseVisualStyleBackColor = True
        '
        'FilePathTextBox
        '
        Me.FilePathTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FilePathTextBox.Location = New System.Drawing.Point(4, 19)
        Me.FilePathTextBox.Name = "FilePathTextBox"
        Me.FilePathTextBox.Size = New System.Drawing.Size(367, 20)
        Me.FilePathTextBox.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(295, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Choose the file you want to Import your contacts from:"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Excel XML Sheet|*.xml"
        '
        'Step2Panel
        '
        Me.Step2Panel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Step2Panel.BackColor = System.Drawing.Color.Transparent
        Me.Step2Panel.Controls.Add(Me.SheetDataGridView)
        Me.Step2Panel.Controls.Add(Me.SheetComboBox)
        Me.Step2Panel.Controls.Add(Me.Label3)
        Me.Step2Panel.Location = New System.Drawing.Point(135, 88)
        Me.Step2Panel.Name = "Step2Panel"
        Me.Step2Panel.Size = New System.Drawing.Size(456, 286)
        Me.Step2Panel.TabIndex = 2
        Me.Step2Panel.Visible = False
        '
        'SheetDataGridView
        '
        Me.SheetDataGridView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SheetDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SheetDataGridView.Location = New System.Drawing.Point(4, 33)
        Me.SheetDataGridView.Name = "SheetDataGridView"
        Me.SheetDataGridView.Size = New System.Drawing.Size(448, 250)
        Me.SheetDataGridView.TabIndex = 2
        '
        'SheetComboBox
        '
        Me.SheetComboBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SheetComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SheetComboBox.FormattingEnabled = True
        Me.SheetComboBox.Location = New System.Drawing.Point(89, 4)
        Me.SheetComboBox.Name = "SheetComboBox"
        Me.SheetComboBox.Size = New System.Drawing.Size(200, 21)
        Me.SheetComboBox.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(3, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 15)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Select Sheet:"
        '
        'BackButton
        '
        Me.BackButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BackButton.Enabled = False
        Me.BackButton.Location = New System.Drawing.Point(225, 380)
        Me.BackButton.Name = "BackButton"
        Me.BackButton.Size = New System.Drawing.Size(75, 23)
        Me.BackButton.TabIndex = 3
        Me.BackButton.Text = "< &Back"
        Me.BackButton.UseVisualStyleBackColor = True
        '
        'NextButton
        '
        Me.NextButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NextButton.Location = New System.Drawing.Point(306, 380)
        Me.NextButton.Name = "NextButton"
        Me.NextButton.Size = New System.Drawing.Size(75, 23)
        Me.NextButton.TabIndex = 4
        Me.NextButton.Text = "&Next >"
        Me.NextButton.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.Location = New System.Drawing.Point(402, 380)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 5
        Me.Button3.Text = "&Cancel"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Step3Panel
        '
        Me.Step3Panel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Step3Panel.BackColor = System.Drawing.Color.Transparent
        Me.Step3Panel.Controls.Add(Me.PhoneFieldComboBox)
        Me.Step3Panel.Controls.Add(Me.Label5)
        Me.Step3Panel.Controls.Add(Me.DownButton)
        Me.Step3Panel.Controls.Add(Me.UpButton)
        Me.Step3Panel.Controls.Add(Me.FieldsListView)
        Me.Step3Panel.Controls.Add(Me.Label4)
        Me.Step3Panel.Location = New System.Drawing.Point(46, 70)
        Me.Step3Panel.Name = "Step3Panel"
        Me.Step3Panel.Size = New System.Drawing.Size(435, 286)
        Me.Step3Panel.TabIndex = 6
        Me.Step3Panel.Visible = False
        '
        'PhoneFieldComboBox
        '
        Me.PhoneFieldComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PhoneFieldComboBox.FormattingEnabled = True
        Me.PhoneFieldComboBox.Location = New System.Drawing.Point(138, 3)
        Me.PhoneFieldComboBox.Name = "PhoneFieldComboBox"
        Me.PhoneFieldComboBox.Size = New System.Drawing.Size(160, 21)
        Me.PhoneFieldComboBox.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(3, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(129, 15)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Select Phone Column:"
        '
        'DownButton
        '
        Me.DownButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DownButton.ImageIndex = 1
        Me.DownButton.ImageList = Me.ImageList1
        Me.DownButton.Location = New System.Drawing.Point(303, 92)
        Me.DownButton.Name = "DownButton"
        Me.DownButton.Size = New System.Drawing.Size(35, 35)
        Me.DownButton.TabIndex = 4
        Me.DownButton.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "up.ico")
        Me.ImageList1.Images.SetKeyName(1, "Untitled.ico")
        '
        'UpButton
        '
        Me.UpButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UpButton.ImageIndex = 0
        Me.UpButton.ImageList = Me.ImageList1
        Me.UpButton.Location = New System.Drawing.Point(303, 51)
        Me.UpButton.Name = "UpButton"
        Me.UpButton.Size = New System.Drawing.Size(35, 35)
        Me.UpButton.TabIndex = 3
        Me.UpButton.UseVisualStyleBackColor = True
        '
        'FieldsListView
        '
        Me.FieldsListView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FieldsListView.CheckBoxes = True
        Me.FieldsListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.FieldsListView.FullRowSelect = True
        Me.FieldsListView.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.FieldsListView.Location = New System.Drawing.Point(6, 51)
        Me.FieldsListView.Name = "FieldsListView"
        Me.FieldsListView.Size = New System.Drawing.Size(292, 231)
        Me.FieldsListView.TabIndex = 2
        Me.FieldsListView.UseCompatibleStateImageBehavior = False
        Me.FieldsListView.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Field Name"
        Me.ColumnHeader1.Width = 285
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(3, 33)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 15)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Select Required Columns:"
        '
        'StartPanel
        '
        Me.StartPanel.BackColor = System.Drawing.Color.Transparent
        Me.StartPanel.Controls.Add(Me.AccessRadioButton)
        Me.StartPanel.Controls.Add(Me.ExcelRadioButton)
        Me.StartPanel.Location = New System.Drawing.Point(21, 88)
        Me.StartPanel.Name = "StartPanel"
        Me.StartPanel.Size = New System.Drawing.Size(456, 100)
        Me.StartPanel.TabIndex = 7
        '
        'AccessRadioButton
        '
        Me.AccessRadioButton.AutoSize = True
        Me.AccessRadioButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AccessRadioButton.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.AccessRadioButton.Location = New System.Drawing.Point(31, 45)
        Me.AccessRadioButton.Name = "AccessRadioButton"
        Me.AccessRadioButton.Size = New System.Drawing.Size(185, 19)
        Me.AccessRadioButton.TabIndex = 1
        Me.AccessRadioButton.Text = "Import data from MS - Access"
        Me.AccessRadioButton.UseVisualStyleBackColor = True
        '
        'ExcelRadioButton
        '
        Me.ExcelRadioButton.AutoSize = True
        Me.ExcelRadioButton.Checked = True
        Me.ExcelRadioButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExcelRadioButton.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ExcelRadioButton.Location = New System.Drawing.Point(31, 17)
        Me.ExcelRadioButton.Name = "ExcelRadioButton"
        Me.ExcelRadioButton.Size = New System.Drawing.Size(185, 19)
        Me.ExcelRadioButton.TabIndex = 0
        Me.ExcelRadioButton.TabStop = True
        Me.ExcelRadioButton.Text = "Import data from Excel (XML)"
        Me.ExcelRadioButton.UseVisualStyleBackColor = True
        '
        'Step1AccessPanel
        '
        Me.Step1AccessPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Step1AccessPanel.BackColor = System.Drawing.Color.Transparent
        Me.Step1AccessPanel.Controls.Add(Me.PasswordTextBox)
        Me.Step1AccessPanel.Controls.Add(Me.Label6)
        Me.Step1AccessPanel.Controls.Add(Me.BrowseAccessButton)
        Me.Step1AccessPanel.Controls.Add(Me.FilePathAccessTextBox)
        Me.Step1AccessPanel.Controls.Add(Me.Label7)
        Me.Step1AccessPanel.Location = New System.Drawing.Point(21, 91)
        Me.Step1AccessPanel.Name = "Step1AccessPanel"
        Me.Step1AccessPanel.Size = New System.Drawing.Size(456, 109)
        Me.Step1AccessPanel.TabIndex = 8
        '
        'PasswordTextBox
        '
        Me.PasswordTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PasswordTextBox.Location = New System.Drawing.Point(5, 71)
        Me.PasswordTextBox.Name = "PasswordTextBox"
        Me.PasswordTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PasswordTextBox.Size = New System.Drawing.Size(169, 20)
        Me.PasswordTextBox.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(3, 53)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 15)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Password:"
        '
        'BrowseAccessButton
        '
        Me.BrowseAccessButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BrowseAccessButton.Location = New System.Drawing.Point(377, 15)
        Me.BrowseAccessButton.Name = "BrowseAccessButton"
        Me.BrowseAccessButton.Size = New System.Drawing.Size(75, 26)
        Me.BrowseAccessButton.TabIndex = 2
        Me.BrowseAccessButton.Text = "&Browse..."
        Me.BrowseAccessButton.UseVisualStyleBackColor = True
        '
        'FilePathAccessTextBox
        '
        Me.FilePathAccessTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FilePathAccessTextBox.Location = New System.Drawing.Point(4, 19)
        Me.FilePathAccessTextBox.Name = "FilePathAccessTextBox"
        Me.FilePathAccessTextBox.Size = New System.Drawing.Size(367, 20)
        Me.FilePathAccessTextBox.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(3, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(295, 15)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Choose the file you want to Import your contacts from:"
        '
        'Step2AccessPanel
        '
        Me.Step2AccessPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Step2AccessPanel.BackColor = System.Drawing.Color.Transparent
        Me.Step2AccessPanel.Controls.Add(Me.AccessFieldsDataGridView)
        Me.Step2AccessPanel.Controls.Add(Me.TablesComboBox)
        Me.Step2AccessPanel.Controls.Add(Me.Label8)
        Me.Step2AccessPanel.Location = New System.Drawing.Point(46, 88)
        Me.Step2AccessPanel.Name = "Step2AccessPanel"
        Me.Step2AccessPanel.Size = New System.Drawing.Size(456, 286)
        Me.Step2AccessPanel.TabIndex = 9
        Me.Step2AccessPanel.Visible = False
        '
        'AccessFieldsDataGridView
        '
        Me.AccessFieldsDataGridView.AllowUserToAddRows = False
        Me.AccessFieldsDataGridView.AllowUserToDeleteRows = False
        Me.AccessFieldsDataGridView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AccessFieldsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.AccessFieldsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.COLUMN_NAME})
        Me.AccessFieldsDataGridView.Location = New System.Drawing.Point(4, 33)
        Me.AccessFieldsDataGridView.Name = "AccessFieldsDataGridView"
        Me.AccessFieldsDataGridView.ReadOnly = True
        Me.AccessFieldsDataGridView.RowHeadersVisible = False
        Me.AccessFieldsDataGridView.Size = New System.Drawing.Size(448, 250)
        Me.AccessFieldsDataGridView.TabIndex = 2
        '
        'COLUMN_NAME
        '
        Me.COLUMN_NAME.DataPropertyName = "COLUMN_NAME"
        Me.COLUMN_NAME.HeaderText = "COLUMN NAME"
        Me.COLUMN_NAME.Name = "COLUMN_NAME"
        Me.COLUMN_NAME.ReadOnly = True
        Me.COLUMN_NAME.Width = 300
        '
        'TablesComboBox
        '
        Me.TablesComboBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TablesComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TablesComboBox.FormattingEnabled = True
        Me.TablesComboBox.Location = New System.Drawing.Point(85, 4)
        Me.TablesComboBox.Name = "TablesComboBox"
        Me.TablesComboBox.Size = New System.Drawing.Size(200, 21)
        Me.TablesComboBox.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(3, 5)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 15)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Table:"
        '
        'frmContacts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BackgroundImage = My.Resources.Resources.billard_balls2
        Me.ClientSize = New System.Drawing.Size(503, 415)
        Me.Controls.Add(Me.Step3Panel)
        Me.Controls.Add(Me.Step2AccessPanel)
        Me.Controls.Add(Me.Step2Panel)
        Me.Controls.Add(Me.StartPanel)
        Me.Controls.Add(Me.Step1AccessPanel)
        Me.Controls.Add(Me.Step1Panel)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.NextButton)
        Me.Controls.Add(Me.BackButton)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmContacts"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import Contacts Wizard"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Step1Panel.ResumeLayout(False)
        Me.Step1Panel.PerformLayout()
        Me.Step2Panel.ResumeLayout(False)
        Me.Step2Panel.PerformLayout()
        CType(Me.SheetDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Step3Panel.ResumeLayout(False)
        Me.Step3Panel.PerformLayout()
        Me.StartPanel.ResumeLayout(False)
        Me.StartPanel.PerformLayout()
        Me.Step1AccessPanel.ResumeLayout(False)
        Me.Step1AccessPanel.PerformLayout()
        Me.Step2AccessPanel.ResumeLayout(False)
        Me.Step2AccessPanel.PerformLayout()
        CType(Me.AccessFieldsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Step1Panel As System.Windows.Forms.Panel
    Friend WithEvents BrowseButton As System.Windows.Forms.Button
    Friend WithEvents FilePathTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Step2Panel As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents SheetComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents BackButton As System.Windows.Forms.Button
    Friend WithEvents NextButton As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents SheetDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents Step3Panel As System.Windows.Forms.Panel
    Friend WithEvents FieldsListView As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents UpButton As System.Windows.Forms.Button
    Friend WithEvents DownButton As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents PhoneFieldComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents StartPanel As System.Windows.Forms.Panel
    Friend WithEvents AccessRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents ExcelRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Step1AccessPanel As System.Windows.Forms.Panel
    Friend WithEvents PasswordTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents BrowseAccessButton As System.Windows.Forms.Button
    Friend WithEvents FilePathAccessTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Step2AccessPanel As System.Windows.Forms.Panel
    Friend WithEvents AccessFieldsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents TablesComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents COLUMN_NAME As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
