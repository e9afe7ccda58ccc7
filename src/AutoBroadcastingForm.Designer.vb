<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AutoBroadcastingForm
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
        Me.components = New System.ComponentModel.Container
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.SaveButton = New System.Windows.Forms.Button
        Me.CloseButton = New System.Windows.Forms.Button
        Me.IncrementNoTextBox = New NumericControl.NumericTextBox(Me.components)
        Me.TotalNosTextBox = New NumericControl.NumericTextBox(Me.components)
        Me.StartingMobileNoTextBox = New NumericControl.NumericTextBox(Me.components)
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label4.Location = New System.Drawing.Point(12, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(97, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Starting Mobile No:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label1.Location = New System.Drawing.Point(12, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Increment No:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label2.Location = New System.Drawing.Point(12, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Total Nos:"
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(88, 113)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(54, 23)
        Me.SaveButton.TabIndex = 6
        Me.SaveButton.Text = "OK"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'CloseButton
        '
        Me.CloseButton.Location = New System.Drawing.Point(148, 113)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(54, 23)
        Me.CloseButton.TabIndex = 7
        Me.CloseButton.Text = "Cancel"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'IncrementNoTextBox
        '
        Me.IncrementNoTextBox.AllowDecimal = False
        Me.IncrementNoTextBox.Location = New System.Drawing.Point(114, 44)
        Me.IncrementNoTextBox.MaxLength = 4
        Me.IncrementNoTextBox.Name = "IncrementNoTextBox"
        Me.IncrementNoTextBox.Size = New System.Drawing.Size(88, 20)
        Me.IncrementNoTextBox.TabIndex = 3
        '
        'TotalNosTextBox
        '
        Me.TotalNosTextBox.AllowDecimal = False
        Me.TotalNosTextBox.Location = New System.Drawing.Point(114, 77)
        Me.TotalNosTextBox.MaxLength = 3
        Me.TotalNosTextBox.Name = "TotalNosTextBox"
        Me.TotalNosTextBox.Size = New System.Drawing.Size(88, 20)
        Me.TotalNosTextBox.TabIndex = 5
        '
        'StartingMobileNoTextBox
        '
        Me.StartingMobileNoTextBox.AllowDecimal = False
        Me.StartingMobileNoTextBox.Location = New System.Drawing.Point(115, 12)
        Me.StartingMobileNoTextBox.Name = "StartingMobileNoTextBox"
        Me.StartingMobileNoTextBox.Size = New System.Drawing.Size(160, 20)
        Me.StartingMobileNoTextBox.TabIndex = 1
        '
        'AutoBroadcastingForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.billard_balls2
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(287, 157)
        Me.Controls.Add(Me.StartingMobileNoTextBox)
        Me.Controls.Add(Me.TotalNosTextBox)
        Me.Controls.Add(Me.IncrementNoTextBox)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AutoBroadcastingForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Auto Broadcasting"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents IncrementNoTextBox As NumericControl.NumericTextBox
    Friend WithEvents TotalNosTextBox As NumericControl.NumericTextBox
    Friend WithEvents StartingMobileNoTextBox As NumericControl.NumericTextBox

End Class
