' Stand-in for SQL Server Compact (System.Data.SqlServerCe), a Windows-only native engine that
' can't run here. It holds only the members that cBancoDados calls and hands all the work to
' SQLite through Mono.Data.Sqlite; the .sdf file it opens is a SQLite database.

''' <summary>
''' Reads "Data Source=file" and gives the SQLite connection string for that file, with the
''' backslashes of the program's paths turned into this machine's separator.
''' </summary>
Friend Module mConexaoSqlite
    Friend Function Arquivo(ByVal connectionString As String) As String
        Dim builder As New Common.DbConnectionStringBuilder()
        builder.ConnectionString = connectionString
        Return CStr(builder("Data Source")).Replace("\"c, IO.Path.DirectorySeparatorChar)
    End Function
End Module

Public Class SqlCeEngine
    Private ReadOnly fArquivo As String

    Public Sub New(ByVal connectionString As String)
        fArquivo = Arquivo(connectionString)
    End Sub

    Public Sub CreateDatabase()
        SqliteConnection.CreateFile(fArquivo)
    End Sub
End Class

Public Class SqlCeConnection
    Friend ReadOnly Sqlite As SqliteConnection

    Public Sub New(ByVal connectionString As String)
        Sqlite = New SqliteConnection("Data Source=" & Arquivo(connectionString))
    End Sub

    Public ReadOnly Property State As ConnectionState
        Get
            Return Sqlite.State
        End Get
    End Property

    Public Sub Open()
        Sqlite.Open()
    End Sub

    Public Sub Close()
        Sqlite.Close()
    End Sub

    Public Function BeginTransaction() As SqlCeTransaction
        Return New SqlCeTransaction(Sqlite.BeginTransaction())
    End Function
End Class

Public Class SqlCeTransaction
    Friend ReadOnly Sqlite As SqliteTransaction

    Friend Sub New(ByVal transacao As SqliteTransaction)
        Sqlite = transacao
    End Sub

    Public Sub Commit()
        Sqlite.Commit()
    End Sub

    Public Sub Rollback()
        Sqlite.Rollback()
    End Sub
End Class

Public Class SqlCeParameterCollection
    Private ReadOnly fParametros As SqliteParameterCollection

    Friend Sub New(ByVal parametros As SqliteParameterCollection)
        fParametros = parametros
    End Sub

    Public Sub AddWithValue(ByVal nome As String, ByVal valor As Object)
        fParametros.AddWithValue(nome, valor)
    End Sub
End Class

Public Class SqlCeCommand
    Implements IDisposable

    Friend ReadOnly Sqlite As SqliteCommand

    Public Sub New(ByVal commandText As String, ByVal connection As SqlCeConnection)
        Sqlite = New SqliteCommand(commandText, connection.Sqlite)
    End Sub

    Public WriteOnly Property Transaction As SqlCeTransaction
        Set(ByVal value As SqlCeTransaction)
            Sqlite.Transaction = If(value Is Nothing, Nothing, value.Sqlite)
        End Set
    End Property

    Public ReadOnly Property Parameters As SqlCeParameterCollection
        Get
            Return New SqlCeParameterCollection(Sqlite.Parameters)
        End Get
    End Property

    Public Function ExecuteNonQuery() As Integer
        Return Sqlite.ExecuteNonQuery()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Sqlite.Dispose()
    End Sub
End Class

Public Class SqlCeDataAdapter
    Private ReadOnly fComando As SqlCeCommand

    Public Sub New(ByVal selectCommand As SqlCeCommand)
        fComando = selectCommand
    End Sub

    Public Function Fill(ByVal dataSet As DataSet) As Integer
        Using adapter As New SqliteDataAdapter(fComando.Sqlite)
            Return adapter.Fill(dataSet)
        End Using
    End Function
End Class
