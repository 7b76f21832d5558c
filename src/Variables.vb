Imports System.Data.OleDb
Imports System.Data.OleDb.OleDbConnection
Imports System.Data.DataSet
Imports System.Data.OleDb.OleDbDataAdapter
Module Variables
    'The connection string to ms access database.
    Public DbProvider As String = "Provider=Microsoft.Jet.OLEDB.4.0;"
    Public DbSource As String = "Data Source=" & App_Path() & "\EmailDb.mdb; Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

    'Returns the current directory of the executing file
    Public Function App_Path() As String
        Return AppDomain.CurrentDomain.BaseDirectory
    End Function
    Public AtarShow As String

End Module
