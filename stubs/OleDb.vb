' Stand-in for the Microsoft Jet OLE DB provider, which is not to be had, and for System.Data.OleDb,
' which Mono does not implement: OleDbConnection and OleDbDataAdapter with the members that the
' forms call, reading the connection string's Data Source as an SQLite database through
' Mono.Data.Sqlite. Being in the root namespace, they are found before System.Data.OleDb's.
Public Class OleDbConnection
    Friend Connection As Mono.Data.Sqlite.SqliteConnection

    Public Sub New(ByVal ConnectionString As String)
        Dim Settings As New Data.Common.DbConnectionStringBuilder With {.ConnectionString = ConnectionString}
        Connection = New Mono.Data.Sqlite.SqliteConnection("Data Source=" & CStr(If(Settings.ContainsKey("Data Source"), Settings("Data Source"), "")) & ";FailIfMissing=True")
    End Sub

    Public Sub Open()
        Connection.Open()
    End Sub

    Public Sub Close()
        Connection.Close()
    End Sub

    ''' <summary>
    ''' The tables (TABLE_NAME, TABLE_TYPE) or, for OleDbSchemaGuid.Columns, the columns
    ''' (COLUMN_NAME) of the table named by the third restriction. Mono's OleDbSchemaGuid values
    ''' are all empty, so that restriction tells the two requests apart.
    ''' </summary>
    Public Function GetOleDbSchemaTable(ByVal Schema As Guid, ByVal Restrictions() As Object) As DataTable
        Dim Command As New Mono.Data.Sqlite.SqliteCommand("SELECT name AS TABLE_NAME, 'TABLE' AS TABLE_TYPE FROM sqlite_master WHERE type = 'table' AND name NOT LIKE 'sqlite_%'", Connection)
        If Restrictions(2) IsNot Nothing Then
            Command.CommandText = "SELECT name AS COLUMN_NAME FROM pragma_table_info(@Table)"
            Command.Parameters.AddWithValue("@Table", Restrictions(2))
        End If
        Dim Result As New DataTable
        Call New Mono.Data.Sqlite.SqliteDataAdapter(Command).Fill(Result)
        Return Result
    End Function
End Class

Public Class OleDbDataAdapter
    Private Adapter As Mono.Data.Sqlite.SqliteDataAdapter

    Public Sub New(ByVal SelectCommandText As String, ByVal SelectConnection As OleDbConnection)
        Adapter = New Mono.Data.Sqlite.SqliteDataAdapter(SelectCommandText, SelectConnection.Connection)
    End Sub

    Public Function Fill(ByVal DataSet As DataSet) As Integer
        Return Adapter.Fill(DataSet)
    End Function
End Class
