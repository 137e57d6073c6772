' Stand-in for the Jet OLE DB provider, which Mono does not implement: just the members that
' Form8 calls, handing the work to SQLite (Mono.Data.Sqlite) on the file that Data Source names.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace System.Data.OleDb

    Public Class OleDbConnection
        Friend ReadOnly Connection As SqliteConnection

        Public Sub New(ByVal connectionString As String)
            Dim source As Match = Regex.Match(connectionString, "Data Source=([^;]*)", RegexOptions.IgnoreCase)
            Connection = New SqliteConnection("Data Source=" & source.Groups(1).Value)
        End Sub

        Public Sub Open()
            Connection.Open()
        End Sub

        Public Sub Close()
            Connection.Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Private ReadOnly sql As String
        Private ReadOnly connection As OleDbConnection

        Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection)
            Me.sql = sql
            Me.connection = connection
        End Sub

        ''' <summary>
        ''' Jet takes a table named by digits alone (FROM 5); SQLite only quoted, so such a name is quoted.
        ''' </summary>
        Public Function ExecuteReader() As OleDbDataReader
            Dim command As New SqliteCommand(Regex.Replace(sql, "\bFROM\s+(\d+)\b", "FROM ""$1""", RegexOptions.IgnoreCase), connection.Connection)
            Return New OleDbDataReader(command)
        End Function
    End Class

    Public Class OleDbDataReader
        Private ReadOnly command As SqliteCommand
        Private ReadOnly reader As SqliteDataReader

        Friend Sub New(ByVal command As SqliteCommand)
            Me.command = command
            reader = command.ExecuteReader()
        End Sub

        Public Function Read() As Boolean
            Return reader.Read()
        End Function

        ''' <summary>Also frees the command's statement, which would otherwise keep the file open after the connection closes.</summary>
        Public Sub Close()
            reader.Close()
            command.Dispose()
        End Sub

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return reader(name)
            End Get
        End Property
    End Class

End Namespace
