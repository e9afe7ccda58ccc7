<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNewColumnCreation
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.ColumnNameTextBox = New System.Windows.Forms.TextBox
        Me.CreateButton = New System.Windows.Forms.Button
        Me.CancelsButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(9, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Column Name:"
        '
        'ColumnNameTextBox
        '
        Me.ColumnNameTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColumnNameTextBox.Location = New System.Drawing.Point(12, 35)
        Me.ColumnNameTextBox.Name = "ColumnNameTextBox"
        Me.ColumnNameTextBox.Size = New System.Drawing.Size(356, 22)
        Me.ColumnNameTextBox.TabIndex = 1
        '
        'CreateButton
        '
        Me.CreateButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreateButton.Location = New System.Drawing.Point(212, 74)
        Me.CreateButton.Name = "CreateButton"
        Me.CreateButton.Size = New System.Drawing.Size(75, 27)
        Me.CreateButton.TabIndex = 2
        Me.CreateButton.Text = "Cre&ate"
        Me.CreateButton.UseVisualStyleBackColor = True
        '
        'CancelsButton
        '
        Me.CancelsButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelsButton.Location = New System.Drawing.Point(293, 74)
        Me.CancelsButton.Name = "CancelsButton"
        Me.CancelsButton.Size = New System.Drawing.Size(75, 27)
        Me.CancelsButton.TabIndex = 3
        Me.CancelsButton.Text = "&Cancel"
        Me.CancelsButton.UseVisualStyleBackColor = True
        '
        'frmNewColumnCreation
        '
        Me.AcceptButton = Me.CreateButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.BackgroundImage = Global.SMSSending.My.Resources.Resources.billard_balls2
        Me.CancelButton = Me.CancelsButton
        Me.ClientSize = New System.Drawing.Size(380, 125)
        Me.Controls.Add(Me.CancelsButton)
        Me.Controls.Add(Me.CreateButton)
        Me.Controls.Add(Me.ColumnNameTextBox)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNewColumnCreation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "New Mesasge Column Creation"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ColumnNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CreateButton As System.Windows.Forms.Button
    Friend WithEvents CancelsButton As System.Windows.Forms.Button
    Public Variables As System.Windows.Forms.ToolStripDropDownButton
End Class
