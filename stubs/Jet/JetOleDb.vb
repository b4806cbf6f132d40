' Stands in for System.Data.OleDb with the Jet 4.0 provider (OleDbConnection, OleDbCommand,
' OleDbDataAdapter): the members the add-in calls, working on Information.mdb as an SQLite file.
Namespace JetOleDb

    Public Class OleDbConnection
        Friend ReadOnly Sqlite As SqliteConnection

        ''' <summary>Takes a Jet connection string; only its Data Source is used.</summary>
        Public Sub New(connectionString As String)
            Sqlite = New SqliteConnection("Data Source=" & DataFile(connectionString) & ";FailIfMissing=True")
        End Sub

        Public Sub Open()
            Sqlite.Open()
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub

        ''' <summary>
        ''' The file named by Data Source: |DataDirectory| is the AppDomain's DataDirectory, else the
        ''' current directory; Windows separators are allowed; relative paths start at the current directory.
        ''' </summary>
        Private Shared Function DataFile(connectionString As String) As String
            Dim source = Regex.Match(connectionString, "Data Source\s*=\s*([^;]*)", RegexOptions.IgnoreCase).Groups(1).Value.Trim()
            Dim dataDirectory = TryCast(AppDomain.CurrentDomain.GetData("DataDirectory"), String)
            If String.IsNullOrEmpty(dataDirectory) Then dataDirectory = Directory.GetCurrentDirectory()
            source = source.Replace("|DataDirectory|", dataDirectory & "\").Replace("\"c, Path.DirectorySeparatorChar)
            Return Path.GetFullPath(source)
        End Function

        ''' <summary>Jet SQL as SQLite reads it: "Delete * from" loses its "*".</summary>
        Friend Shared Function JetSql(sql As String) As String
            Return Regex.Replace(sql, "^\s*Delete\s+\*\s+from\b", "Delete from", RegexOptions.IgnoreCase)
        End Function
    End Class

    Public Class OleDbCommand
        Public Property CommandText As String
        Public Property Connection As OleDbConnection

        Public Function ExecuteNonQuery() As Integer
            Using command As New SqliteCommand(OleDbConnection.JetSql(CommandText), Connection.Sqlite)
                Return command.ExecuteNonQuery()
            End Using
        End Function
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly selectCommandText As String
        Private ReadOnly selectConnectionString As String

        Public Sub New(selectCommandText As String, selectConnectionString As String)
            Me.selectCommandText = selectCommandText
            Me.selectConnectionString = selectConnectionString
        End Sub

        ''' <summary>Adds the rows the query returns to dataTable and returns their number.</summary>
        Public Function Fill(dataTable As DataTable) As Integer
            Dim connection As New OleDbConnection(selectConnectionString)
            Using adapter As New SqliteDataAdapter(OleDbConnection.JetSql(selectCommandText), connection.Sqlite)
                Return adapter.Fill(dataTable)
            End Using
        End Function
    End Class

End Namespace
