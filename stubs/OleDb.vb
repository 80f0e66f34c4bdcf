' Stand-in for the Jet OLE DB provider, which Mono and this host lack: System.Data.OleDb's
' connection, command and reader, with the members quiz4 calls, hand each call on to SQLite through
' Mono.Data.Sqlite. The connection string's Data Source is opened as an SQLite file; its Jet
' password is neither checked nor decoded, since an SQLite file has none.
Imports Mono.Data.Sqlite

Namespace System.Data.OleDb

    Public Class OleDbConnection
        Private ReadOnly connectionString As String
        Friend Connection As SqliteConnection
        Friend ReadOnly OpenReaders As New List(Of OleDbDataReader)

        Public Sub New(connectionString As String)
            Me.connectionString = connectionString
        End Sub

        Public Sub Open()
            Dim parts As New Common.DbConnectionStringBuilder With {.ConnectionString = connectionString}
            Connection = New SqliteConnection(New SqliteConnectionStringBuilder With {.DataSource = CStr(parts("Data Source"))}.ToString())
            Connection.Open()
        End Sub

        ' As with Jet, closing the connection closes the readers left open on it.
        Public Sub Close()
            For Each reader In OpenReaders.ToArray()
                reader.Close()
            Next
            If Connection IsNot Nothing Then Connection.Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Private ReadOnly connection As OleDbConnection
        Private ReadOnly command As SqliteCommand
        Public ReadOnly Property Parameters As OleDbParameterCollection

        Public Sub New(sql As String, connection As OleDbConnection)
            Me.connection = connection
            command = New SqliteCommand(sql, connection.Connection)
            Parameters = New OleDbParameterCollection(command)
        End Sub

        Public Function ExecuteReader() As OleDbDataReader
            Dim reader As New OleDbDataReader(command.ExecuteReader(), connection)
            connection.OpenReaders.Add(reader)
            Return reader
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return command.ExecuteNonQuery()
        End Function
    End Class

    ' As with Jet, the "?" placeholders take the added values by position; the names are not used.
    Public Class OleDbParameterCollection
        Private ReadOnly command As SqliteCommand

        Friend Sub New(command As SqliteCommand)
            Me.command = command
        End Sub

        Public Sub AddWithValue(parameterName As String, value As Object)
            command.Parameters.Add(New SqliteParameter With {.Value = value})
        End Sub
    End Class

    Public Class OleDbDataReader
        Private ReadOnly reader As SqliteDataReader
        Private ReadOnly connection As OleDbConnection

        Friend Sub New(reader As SqliteDataReader, connection As OleDbConnection)
            Me.reader = reader
            Me.connection = connection
        End Sub

        Public Function Read() As Boolean
            Return reader.Read()
        End Function

        Public ReadOnly Property HasRows As Boolean
            Get
                Return reader.HasRows
            End Get
        End Property

        ' A NULL comes back as DBNull.
        Default Public ReadOnly Property Item(name As String) As Object
            Get
                Return reader(name)
            End Get
        End Property

        ' SQLite gives count(...) and max(...) as 64-bit integers; Jet's fit in an Integer.
        Public Function GetInt32(ordinal As Integer) As Integer
            Return Convert.ToInt32(reader.GetValue(ordinal))
        End Function

        Public Function GetString(ordinal As Integer) As String
            Return reader.GetString(ordinal)
        End Function

        Public Function IsDBNull(ordinal As Integer) As Boolean
            Return reader.IsDBNull(ordinal)
        End Function

        ' Closing a reader already closed does nothing.
        Public Sub Close()
            If Not reader.IsClosed Then reader.Close()
            connection.OpenReaders.Remove(Me)
        End Sub
    End Class

End Namespace
