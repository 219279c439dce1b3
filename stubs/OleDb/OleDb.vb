' Stand-in for System.Data.OleDb, which Mono does not implement: only the members that Module6
' calls. The database is a SQLite file at the connection string's Data Source, opened through
' Mono.Data.Sqlite. Parameters are bound by position, as OLE DB binds them to each ? in the SQL.
Imports Mono.Data.Sqlite

Namespace System.Data.OleDb

    Public Class OleDbConnection
        Friend ReadOnly connection As SqliteConnection

        ''' <summary>
        ''' Keeps only the Data Source part of an OLE DB connection string; the Provider part names
        ''' a Windows driver and is dropped.
        ''' </summary>
        Public Sub New(ByVal connectionString As String)
            Dim builder As New Common.DbConnectionStringBuilder()
            builder.ConnectionString = connectionString
            connection = New SqliteConnection("Data Source=" & builder("Data Source").ToString())
        End Sub

        Public Sub Open()
            connection.Open()
        End Sub

        Public Sub Close()
            connection.Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Private ReadOnly command As SqliteCommand

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            command = New SqliteCommand(cmdText, connection.connection)
            Parameters = New OleDbParameterCollection(command)
        End Sub

        Public ReadOnly Property Parameters As OleDbParameterCollection

        Public Property CommandText As String
            Get
                Return command.CommandText
            End Get
            Set(ByVal value As String)
                command.CommandText = value
            End Set
        End Property

        Public Function ExecuteScalar() As Object
            Return command.ExecuteScalar()
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return command.ExecuteNonQuery()
        End Function
    End Class

    Public Class OleDbParameterCollection
        Private ReadOnly command As SqliteCommand

        Friend Sub New(ByVal command As SqliteCommand)
            Me.command = command
        End Sub

        ''' <summary>
        ''' The name is not used for binding: each value fills the next ?, in the order added.
        ''' </summary>
        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            command.Parameters.Add(New SqliteParameter() With {.Value = value})
        End Sub
    End Class

End Namespace
