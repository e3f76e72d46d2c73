' Stand-in for the Jet OLE DB provider, which can't be had off Windows (Mono's System.Data.OleDb
' is not implemented). It holds only the members that Form1 calls and hands the work on to SQLite
' through Mono.Data.Sqlite. The connection string's data source is a Windows path with a drive
' letter: the environment variable JET_DRIVE_FOLDER names the folder that stands for that drive.
Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Friend Conexao As Mono.Data.Sqlite.SqliteConnection

        Public Property ConnectionString As String

        ' Opens the file that the data source names; a file that does not exist is refused, as
        ' Jet refuses it, and not created empty.
        Public Sub Open()
            Dim _construtor As New Common.DbConnectionStringBuilder()
            _construtor.ConnectionString = ConnectionString
            Dim _origem As String = CStr(_construtor("data source"))
            Dim _arquivo As String = Environment.GetEnvironmentVariable("JET_DRIVE_FOLDER") & _
                    _origem.Substring(_origem.IndexOf(":"c) + 1).Replace("\"c, "/"c)
            Conexao = New Mono.Data.Sqlite.SqliteConnection("Data Source=" & _arquivo & _
                    ";FailIfMissing=True")
            Conexao.Open()
        End Sub

        Public Sub Close()
            If Conexao IsNot Nothing Then Conexao.Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Public Property CommandText As String
        Public Property CommandType As CommandType
        Public Property Connection As OleDbConnection
    End Class

    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand

        ' Runs the command's SQL as given and fills the named table of the DataSet.
        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Using _comando As New Mono.Data.Sqlite.SqliteCommand(SelectCommand.CommandText, _
                    SelectCommand.Connection.Conexao)
                Using _adaptador As New Mono.Data.Sqlite.SqliteDataAdapter(_comando)
                    Return _adaptador.Fill(dataSet, srcTable)
                End Using
            End Using
        End Function
    End Class
End Namespace
