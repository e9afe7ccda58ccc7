<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExcelData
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
        Me.BrowseLinkLabel = New System.Windows.Forms.LinkLabel
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Label1 = New System.Windows.Forms.Label
        Me.ExcelSheetsComboBox = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ColumnsListView = New System.Windows.Forms.ListView
        Me.ColNameColumnHeader = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.BMessageColumnHeader = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.AMessageColumnHeader = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.BeforeMessageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AfterMessageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BrowseLinkLabel
        '
        Me.BrowseLinkLabel.AutoSize = True
        Me.BrowseLinkLabel.Location = New System.Drawing.Point(12, 13)
        Me.BrowseLinkLabel.Name = "BrowseLinkLabel"
        Me.BrowseLinkLabel.Size = New System.Drawing.Size(42, 13)
        Me.BrowseLinkLabel.TabIndex = 1
        Me.BrowseLinkLabel.TabStop = True
        Me.BrowseLinkLabel.Text = "Browse"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "XML Spreadsheet|*.xml"
        Me.OpenFileDialog1.Title = "Excel File"
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(18, 215)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(327, 150)
        Me.DataGridView1.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Excel Sheets:"
        '
        'ExcelSheetsComboBox
        '
        Me.ExcelSheetsComboBox.FormattingEnabled = True
        Me.ExcelSheetsComboBox.Location = New System.Drawing.Point(105, 41)
        Me.ExcelSheetsComboBox.Name = "ExcelSheetsComboBox"
        Me.ExcelSheetsComboBox.Size = New System.Drawing.Size(121, 21)
        Me.ExcelSheetsComboBox.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 77)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Column Names:"
        '
        'ColumnsListView
        '
        Me.ColumnsListView.CheckBoxes = True
        Me.ColumnsListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColNameColumnHeader, Me.BMessageColumnHeader, Me.AMessageColumnHeader})
        Me.ColumnsListView.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ColumnsListView.Location = New System.Drawing.Point(105, 77)
        Me.ColumnsListView.Name = "ColumnsListView"
        Me.ColumnsListView.Size = New System.Drawing.Size(327, 132)
        Me.ColumnsListView.TabIndex = 7
        Me.ColumnsListView.UseCompatibleStateImageBehavior = False
        Me.ColumnsListView.View = System.Windows.Forms.View.Details
        '
        'ColNameColumnHeader
        '
        Me.ColNameColumnHeader.Text = "Column Name"
        Me.ColNameColumnHeader.Width = 93
        '
        'BMessageColumnHeader
        '
        Me.BMessageColumnHeader.Text = "Before Message"
        Me.BMessageColumnHeader.Width = 121
        '
        'AMessageColumnHeader
        '
        Me.AMessageColumnHeader.Text = "After Message"
        Me.AMessageColumnHeader.Width = 105
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BeforeMessageToolStripMenuItem, Me.AfterMessageToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(152, 48)
        '
        'BeforeMessageToolStripMenuItem
        '
        Me.BeforeMessageToolStripMenuItem.Name = "BeforeMessageToolStripMenuItem"
        Me.BeforeMessageToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.BeforeMessageToolStripMenuItem.Text = "Before Message"
        '
        'AfterMessageToolStripMenuItem
        '
        Me.AfterMessageToolStripMenuItem.Name = "AfterMessageToolStripMenuItem"
        Me.AfterMessageToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.AfterMessageToolStripMenuItem.Text = "After Message"
        '
        'frmExcelData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(449, 377)
        Me.Controls.Add(Me.ColumnsListView)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ExcelSheetsComboBox)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.BrowseLinkLabel)
        Me.Name = "frmExcelData"
        Me.Text = "frmExcelData"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BrowseLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ExcelSheetsComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ColumnsListView As System.Windows.Forms.ListView
    Friend WithEvents ColNameColumnHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents BMessageColumnHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents AMessageColumnHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents BeforeMessageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AfterMessageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
