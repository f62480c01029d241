' Stand-in for System.Data.OleDb and the Access (Jet/ACE) engine, which Mono lacks: the members
' that TalveTix calls, under the same names, handing every statement to SQLite through
' Mono.Data.Sqlite. The file named by "Data Source=" in the connection string is the SQLite
' database; "?" parameters are bound by position, as OLE DB binds them.
Namespace System.Data.OleDb

    Public Class OleDbConnection
        Private ReadOnly DataSource As String
        Friend Sqlite As SqliteConnection

        Public Sub New(ByVal connectionString As String)
            For Each Part As String In connectionString.Split(";"c)
                Dim Pair() As String = Part.Split(New Char() {"="c}, 2)
                If Pair.Length = 2 AndAlso Pair(0).Trim().Equals("Data Source", StringComparison.OrdinalIgnoreCase) Then
                    DataSource = Pair(1).Trim()
                End If
            Next
        End Sub

        Public Sub Open()
            ' SQLite would make a new empty file; Access reports a missing one.
            If Not Global.System.IO.File.Exists(DataSource) Then
                Throw New Global.System.IO.FileNotFoundException("Could not find file '" & DataSource & "'.", DataSource)
            End If
            Sqlite = New SqliteConnection("Data Source=" & DataSource)
            Sqlite.Open()
        End Sub

        Public Sub Close()
            If Sqlite IsNot Nothing Then
                Sqlite.Close()
            End If
        End Sub
    End Class

    Public Class OleDbCommand
        Private ReadOnly Command As SqliteCommand
        Public ReadOnly Parameters As OleDbParameterCollection

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            Command = New SqliteCommand(cmdText, connection.Sqlite)
            Parameters = New OleDbParameterCollection(Command)
        End Sub

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Command.ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Command.ExecuteNonQuery()
        End Function
    End Class

    Public Class OleDbParameterCollection
        Private ReadOnly Command As SqliteCommand

        Friend Sub New(ByVal command As SqliteCommand)
            Me.Command = command
        End Sub

        ' The name is dropped: an unnamed parameter binds to the next "?" in order.
        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Dim Parameter As New SqliteParameter()
            Parameter.Value = value
            Command.Parameters.Add(Parameter)
        End Sub
    End Class

    Public Class OleDbDataReader
        Private ReadOnly Reader As SqliteDataReader

        Friend Sub New(ByVal reader As SqliteDataReader)
            Me.Reader = reader
        End Sub

        Public Function Read() As Boolean
            Return Reader.Read()
        End Function

        Public Function GetString(ByVal ordinal As Integer) As String
            Return Reader.GetString(ordinal)
        End Function

        Public Sub Close()
            Reader.Close()
        End Sub
    End Class

End Namespace
