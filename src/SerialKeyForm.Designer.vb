<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SerialKeyForm
    Inherits SkinForm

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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SerialKeyForm))
        Me.lbl_Title = New SMSSending.TelletroITScreenTitle(Me.components)
        Me.Label2 = New System.Windows.Forms.Label
        Me.CDNoTextBox = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.SerialKeyTextBox = New System.Windows.Forms.TextBox
        Me.RTB_10 = New SMSSending.SkinButton(Me.components)
        Me.RTB_9 = New SMSSending.SkinButton(Me.components)
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.SMSTitleTextBox = New System.Windows.Forms.TextBox
        Me.MobileNoTextBox = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lbl_Title
        '
        Me.lbl_Title.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Title.ForeColor = System.Drawing.Color.Black
        Me.lbl_Title.Location = New System.Drawing.Point(31, -2)
        Me.lbl_Title.Name = "lbl_Title"
        Me.lbl_Title.Size = New System.Drawing.Size(378, 32)
        Me.lbl_Title.TabIndex = 0
        Me.lbl_Title.Text = "AUTO SMS"
        Me.lbl_Title.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(26, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "CD No:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CDNoTextBox
        '
        Me.CDNoTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CDNoTextBox.Location = New System.Drawing.Point(127, 43)
        Me.CDNoTextBox.Name = "CDNoTextBox"
        Me.CDNoTextBox.Size = New System.Drawing.Size(167, 22)
        Me.CDNoTextBox.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(26, 81)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "SMS Title:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(26, 152)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 16)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Serial Key:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SerialKeyTextBox
        '
        Me.SerialKeyTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.SerialKeyTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SerialKeyTextBox.Location = New System.Drawing.Point(127, 149)
        Me.SerialKeyTextBox.Name = "SerialKeyTextBox"
        Me.SerialKeyTextBox.Size = New System.Drawing.Size(302, 22)
        Me.SerialKeyTextBox.TabIndex = 8
        '
        'RTB_10
        '
        Me.RTB_10.BackColor = System.Drawing.Color.Transparent
        Me.RTB_10.FlatAppearance.BorderSize = 0
        Me.RTB_10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_10.ForeColor = System.Drawing.Color.Black
        Me.RTB_10.Image = CType(resources.GetObject("RTB_10.Image"), System.Drawing.Image)
        Me.RTB_10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RTB_10.Location = New System.Drawing.Point(205, 188)
        Me.RTB_10.Name = "RTB_10"
        Me.RTB_10.Size = New System.Drawing.Size(72, 23)
        Me.RTB_10.TabIndex = 11
        Me.RTB_10.Text = "Skip"
        Me.RTB_10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RTB_10.UseVisualStyleBackColor = False
        '
        'RTB_9
        '
        Me.RTB_9.BackColor = System.Drawing.Color.Transparent
        Me.RTB_9.FlatAppearance.BorderSize = 0
        Me.RTB_9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RTB_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB_9.ForeColor = System.Drawing.Color.Black
        Me.RTB_9.Image = CType(resources.GetObject("RTB_9.Image"), System.Drawing.Image)
        Me.RTB_9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RTB_9.Location = New System.Drawing.Point(127, 188)
        Me.RTB_9.Name = "RTB_9"
        Me.RTB_9.Size = New System.Drawing.Size(72, 23)
        Me.RTB_9.TabIndex = 10
        Me.RTB_9.Text = "OK"
        Me.RTB_9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RTB_9.UseVisualStyleBackColor = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(435, 152)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(51, 16)
        Me.LinkLabel1.TabIndex = 9
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Internet"
        '
        'SMSTitleTextBox
        '
        Me.SMSTitleTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SMSTitleTextBox.Location = New System.Drawing.Point(127, 78)
        Me.SMSTitleTextBox.Name = "SMSTitleTextBox"
        Me.SMSTitleTextBox.Size = New System.Drawing.Size(232, 22)
        Me.SMSTitleTextBox.TabIndex = 4
        '
        'MobileNoTextBox
        '
        Me.MobileNoTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MobileNoTextBox.Location = New System.Drawing.Point(127, 113)
        Me.MobileNoTextBox.Name = "MobileNoTextBox"
        Me.MobileNoTextBox.Size = New System.Drawing.Size(167, 22)
        Me.MobileNoTextBox.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(26, 116)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 16)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Mobile No:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SerialKeyForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(510, 236)
        Me.Controls.Add(Me.MobileNoTextBox)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.SMSTitleTextBox)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.RTB_10)
        Me.Controls.Add(Me.RTB_9)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.SerialKeyTextBox)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CDNoTextBox)
        Me.Controls.Add(Me.lbl_Title)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SerialKeyForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Serial Key"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_Title As SMSSending.TelletroITScreenTitle
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CDNoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents SerialKeyTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RTB_10 As SMSSending.SkinButton
    Friend WithEvents RTB_9 As SMSSending.SkinButton
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents SMSTitleTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MobileNoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
