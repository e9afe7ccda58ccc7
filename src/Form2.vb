' Loading the form sends a test email over SMTP and then shows a confirmation box. Clicking
' Button1 reads every Customers row from a Jet database into a DataSet and shows its first table
' in the grid.
Imports System.Data.OleDb
Imports System.Net.Mail

Public Class Form2
    Private ExcelFilePath As String = "d:\Data.xls"
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim MyConn As New OleDbConnection("provider=Microsoft.Jet.OLEDB.4.0; data source=Data.mdb;")
        Dim MyDataAdapter As New OleDbDataAdapter("select * from Customers", MyConn)
        Dim MyDataSet As New DataSet
        ' Fill opens the closed connection itself and closes it again after loading.
        MyDataAdapter.Fill(MyDataSet)
        DataGridView1.DataSource = MyDataSet.Tables(0)
    End Sub
    Public Sub SendTestMail()
        Dim msg As New MailMessage("sender@mail.example", "sender@mail.example", "Testing...", "Message Text")

        Dim server As New SmtpClient("smtp.gmail.com", 465)
        ' Timeout is in milliseconds, so a synchronous Send can block the form for up to 25
        ' seconds.
        server.Timeout = 25000

        'Send the message
        server.Send(msg)

        MessageBox.Show("Message Sent")
    End Sub


    Private Sub Form2_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Call SendTestMail()
    End Sub
End Class
