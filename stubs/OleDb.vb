' Stand-in for System.Data.OleDb and the Jet provider, which Mono lacks: the classes that the forms
' call, handing the work on to Mono.Data.Sqlite. EmailDb.mdb is an SQLite file here.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Friend ReadOnly Inner As New SqliteConnection

        ' Only the Data Source is handed on; the Jet provider and password keys are not.
        Public Property ConnectionString As String
            Get
                ' Gives back only the rebuilt "Data Source=" string with slashes for backslashes,
                ' whereas System.Data.OleDb gives back the connection string as it was set,
                ' provider and other keys included.
                Return Inner.ConnectionString
            End Get
            Set(value As String)
                Dim keys As New Common.DbConnectionStringBuilder With {.ConnectionString = value}
                Inner.ConnectionString = "Data Source=" & CStr(keys("Data Source")).Replace("\", "/")
            End Set
        End Property

        Public ReadOnly Property State As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Sub Open()
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Friend ReadOnly Inner As SqliteCommand

        Friend Sub New(inner As SqliteCommand)
            Me.Inner = inner
        End Sub

        Public ReadOnly Property Parameters As SqliteParameterCollection
            Get
                Return Inner.Parameters
            End Get
        End Property
    End Class

    Public Class OleDbDataAdapter
        Friend ReadOnly Inner As SqliteDataAdapter

        Public Sub New()
            Inner = New SqliteDataAdapter
        End Sub

        Public Sub New(sql As String, connection As OleDbConnection)
            Inner = New SqliteDataAdapter(sql, connection.Inner)
        End Sub

        Public ReadOnly Property SelectCommand As OleDbCommand
            Get
                Return New OleDbCommand(Inner.SelectCommand)
            End Get
        End Property

        Public Function Fill(dataSet As DataSet, srcTable As String) As Integer
            Return Inner.Fill(dataSet, srcTable)
        End Function

        Public Function Update(dataSet As DataSet, srcTable As String) As Integer
            Return Inner.Update(dataSet, srcTable)
        End Function
    End Class

    Public Class OleDbCommandBuilder
        Public Sub New(adapter As OleDbDataAdapter)
            Dim builder As New SqliteCommandBuilder(adapter.Inner)
        End Sub
    End Class

End Namespace
