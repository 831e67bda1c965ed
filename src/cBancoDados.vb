Imports System.Data.SqlServerCe

Namespace Global.cBancoDados

    ''' <summary>
    ''' Nenhuma makes Locate accept only an exact match of the field's text; CasePartialKey also
    ''' accepts a field that starts with the sought text, ignoring case.
    ''' </summary>
    Public Enum LocateOptions
        Nenhuma = 0
        CasePartialKey = 1
    End Enum

    Public Module mConexao

        ''' <summary>
        ''' The program's folder, with no trailing separator.
        ''' </summary>
        Public ReadOnly Property DiretorioAplicacao() As String
            Get
                Return IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location)
            End Get
        End Property

        Public Function ConnectionString() As String
            ' No separator is added between the folder and DatabaseName, so the name appended has
            ' to start with one. Connected builds the file path the same way, so its existence
            ' check and this connection string point at the same file.
            Return "Data Source=" & DiretorioAplicacao & SistemaRecordatorio.mBancoDados.DatabaseName
        End Function

        ''' <summary>
        ''' The command comes from TDatabase.Comando, so it uses the one shared connection and joins
        ''' any transaction that is open at the time. The rows come back in ds.Tables(0).
        ''' </summary>
        Public Function ExecutaSQLRetornaDSstr(ByVal strSQL As String) As DataSet
            Dim ds As New DataSet
            Using cmd As SqlCeCommand = TDatabase.Comando(strSQL)
                Dim da As New SqlCeDataAdapter(cmd)
                da.Fill(ds)
            End Using
            Return ds
        End Function

    End Module

    Public Class TDatabase
        ''' <summary>
        ''' The single connection that every command from Comando uses; it is Nothing until
        ''' Connected is set True and again after it is set False.
        ''' </summary>
        Private Shared oConexao As SqlCeConnection
        ''' <summary>
        ''' The current transaction, or Nothing when there is none. Comando attaches it to each new
        ''' command, so everything run between StartTransaction and Commit or Rollback belongs to
        ''' it.
        ''' </summary>
        Public Shared oTransacao As SqlCeTransaction

        ''' <summary>
        ''' Set True to open the one shared connection; a missing database file is created and
        ''' the schema script beside the program is run first.
        ''' </summary>
        Public Shared Property Connected() As Boolean
            Get
                Return oConexao IsNot Nothing AndAlso oConexao.State = ConnectionState.Open
            End Get
            Set(ByVal value As Boolean)
                ' Setting the state the connection already has does nothing, so opening twice does
                ' not replace the connection and closing twice never reaches the Nothing
                ' connection.
                If value = Connected Then Exit Property
                If value Then
                    ' This is decided before the connection exists, so only a database file
                    ' created on this call gets the schema script.
                    Dim criar As Boolean = Not IO.File.Exists(DiretorioAplicacao & SistemaRecordatorio.mBancoDados.DatabaseName)
                    If criar Then
                        Dim motor As New SqlCeEngine(ConnectionString())
                        motor.CreateDatabase()
                    End If
                    oConexao = New SqlCeConnection(ConnectionString())
                    oConexao.Open()
                    ' The script runs after Open because ExecutaScript goes through the shared
                    ' connection and its transaction.
                    If criar Then ExecutaScript(DiretorioAplicacao & "\DBRecordatorio.sql")
                Else
                    oConexao.Close()
                    oConexao = Nothing
                    ' Clearing the transaction stops later commands from being given a transaction
                    ' of the closed connection.
                    oTransacao = Nothing
                End If
            End Set
        End Property

        ''' <summary>
        ''' Splits the file at every ';' and skips the pieces that are blank after trimming. For
        ''' example, "CREATE TABLE A (...); CREATE TABLE B (...);" gives three pieces, and the last
        ''' one is empty. All statements run in one transaction: any failure rolls back every
        ''' statement and rethrows the error.
        ''' </summary>
        Private Shared Sub ExecutaScript(ByVal arquivo As String)
            StartTransaction()
            Try
                For Each instrucao As String In IO.File.ReadAllText(arquivo).Split(";"c)
                    If instrucao.Trim() <> "" Then
                        Using cmd As SqlCeCommand = Comando(instrucao)
                            cmd.ExecuteNonQuery()
                        End Using
                    End If
                Next
                Commit()
            Catch
                Rollback()
                Throw
            End Try
        End Sub

        Public Shared Sub StartTransaction()
            ' Needs an open connection. The new transaction replaces whatever oTransacao held.
            oTransacao = oConexao.BeginTransaction()
        End Sub

        Public Shared Sub Commit()
            ' Commit and Rollback do nothing when no transaction is open, so a Catch block can
            ' call Rollback even if StartTransaction itself failed.
            If oTransacao IsNot Nothing Then
                oTransacao.Commit()
                oTransacao = Nothing
            End If
        End Sub

        Public Shared Sub Rollback()
            If oTransacao IsNot Nothing Then
                oTransacao.Rollback()
                oTransacao = Nothing
            End If
        End Sub

        ''' <summary>
        ''' Every command built here shares the connection and the current transaction; disposing
        ''' the command is the caller's job.
        ''' </summary>
        Friend Shared Function Comando(ByVal sql As String) As SqlCeCommand
            Dim cmd As New SqlCeCommand(sql, oConexao)
            cmd.Transaction = oTransacao
            Return cmd
        End Function
    End Class

    Public Class TField
        Private ReadOnly fValor As Object

        Friend Sub New(ByVal valor As Object)
            fValor = valor
        End Sub

        ''' <summary>
        ''' Empty for NULL.
        ''' </summary>
        Public ReadOnly Property AsString() As String
            Get
                ' Nothing and DBNull both give "", so a NULL cell and an empty text look the same
                ' to callers.
                If fValor Is Nothing OrElse IsDBNull(fValor) Then Return ""
                Return Convert.ToString(fValor)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' A dataset over one statement: SQL is added piece by piece, Open keeps the rows of a SELECT
    ''' and stands on the first, ExecSQL runs any other statement with the parameters added.
    ''' </summary>
    Public Class TQuery
        ''' <summary>
        ''' SQL_Add ends each piece with a line break, so pieces added one after another never run
        ''' together.
        ''' </summary>
        Private fSQL As New Text.StringBuilder
        ''' <summary>
        ''' Pairs of name and value, kept in the order they were added. A Nothing value is stored as
        ''' DBNull.Value so that the column receives NULL.
        ''' </summary>
        Private fParametros As New List(Of KeyValuePair(Of String, Object))
        ''' <summary>
        ''' Stays Nothing until the first Open. RecordCount counts that as 0 rows, but Dados needs
        ''' Open to have run.
        ''' </summary>
        Private fTabela As DataTable
        ''' <summary>
        ''' Can equal RecordCount, one past the last row; that is the Eof state.
        ''' </summary>
        Private fPosicao As Integer

        Public Sub SQL_Clear()
            fSQL.Length = 0
        End Sub

        Public Sub SQL_Add(ByVal texto As String)
            fSQL.AppendLine(texto)
        End Sub

        Public Sub Parameters_Clear()
            fParametros.Clear()
        End Sub

        Public Sub Parameter_Add(ByVal nome As String, ByVal valor As Object)
            fParametros.Add(New KeyValuePair(Of String, Object)(nome, If(valor, DBNull.Value)))
        End Sub

        Private Function Comando() As SqlCeCommand
            ' A fresh command is built on each call from the current text and parameters, so any
            ' change takes effect on the next Open or ExecSQL.
            Dim cmd As SqlCeCommand = TDatabase.Comando(fSQL.ToString())
            For Each parametro As KeyValuePair(Of String, Object) In fParametros
                cmd.Parameters.AddWithValue(parametro.Key, parametro.Value)
            Next
            Return cmd
        End Function

        Public Sub Open()
            Dim ds As New DataSet
            Using cmd As SqlCeCommand = Comando()
                Dim da As New SqlCeDataAdapter(cmd)
                da.Fill(ds)
            End Using
            ' Only the first result set is kept. The position goes back to row 0, which is already
            ' Eof when there are no rows.
            fTabela = ds.Tables(0)
            fPosicao = 0
        End Sub

        ''' <summary>
        ''' Runs the SELECT again and keeps the position, as far as the new rows reach.
        ''' </summary>
        Public Sub Refresh()
            ' Example: the query stands on row 7 of 10 and the reload returns 5 rows, so RecNo
            ' becomes Min(7, 4) = 4. A position of 0 or -1 stays at 0 after Open.
            Dim posicao As Integer = RecNo
            Open()
            If posicao > 0 Then RecNo = Math.Min(posicao, RecordCount - 1)
        End Sub

        Public Function ExecSQL() As Integer
            Using cmd As SqlCeCommand = Comando()
                ' Returns the number of rows the statement affected.
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public ReadOnly Property Dados() As DataView
            Get
                Return fTabela.DefaultView
            End Get
        End Property

        Public ReadOnly Property RecordCount() As Integer
            Get
                If fTabela Is Nothing Then Return 0
                Return fTabela.Rows.Count
            End Get
        End Property

        Public ReadOnly Property IsEmpty() As Boolean
            Get
                Return RecordCount = 0
            End Get
        End Property

        Public ReadOnly Property Eof() As Boolean
            Get
                ' True on an empty table, and after Next has moved past the last row.
                Return fPosicao >= RecordCount
            End Get
        End Property

        ''' <summary>
        ''' The index of the current row, -1 when there is none.
        ''' </summary>
        Public Property RecNo() As Integer
            Get
                ' Example: with 3 rows and fPosicao 3 (Eof) this gives 2; with no rows it gives
                ' -1. The setter does not clamp the value.
                Return Math.Min(fPosicao, RecordCount - 1)
            End Get
            Set(ByVal value As Integer)
                fPosicao = value
            End Set
        End Property

        Public Sub First()
            fPosicao = 0
        End Sub

        Public Sub Prior()
            ' Example: with 3 rows and fPosicao 3 (Eof) this gives Min(3, 3) - 1 = 2, the last
            ' row. At row 0 the position does not change.
            If fPosicao > 0 Then fPosicao = Math.Min(fPosicao, RecordCount) - 1
        End Sub

        Public Sub [Next]()
            ' Next stops at RecordCount, so "Do While Not .Eof" loops end.
            If Not Eof Then fPosicao += 1
        End Sub

        Public Sub Last()
            ' On an empty table this gives 0, which is Eof.
            fPosicao = Math.Max(RecordCount - 1, 0)
        End Sub

        Public Function FieldByName(ByVal nome As String) As TField
            ' With no current row, AsString gives "". Because RecNo is clamped, a call at Eof
            ' reads the last row.
            If RecNo < 0 Then Return New TField(Nothing)
            Return New TField(fTabela.Rows(RecNo)(nome))
        End Function

        ''' <summary>
        ''' Moves to the first row whose field matches and answers whether there was one;
        ''' CasePartialKey matches a case-insensitive prefix.
        ''' </summary>
        Public Function Locate(ByVal campo As String, ByVal valor As Object, ByVal opcoes As LocateOptions) As Boolean
            ' Compares text forms through AsString, so NULL is compared as "". When nothing
            ' matches, the position stays where it was. Example: CasePartialKey with "ma" matches
            ' "Maria".
            Dim procurado As String = Convert.ToString(valor)
            For i As Integer = 0 To RecordCount - 1
                Dim texto As String = New TField(fTabela.Rows(i)(campo)).AsString
                If (opcoes = LocateOptions.CasePartialKey AndAlso texto.StartsWith(procurado, StringComparison.CurrentCultureIgnoreCase)) _
                    OrElse texto = procurado Then
                    fPosicao = i
                    Return True
                End If
            Next
            Return False
        End Function
    End Class

    Public Class TFuncoes
        ''' <summary>
        ''' The next free id of the column: the highest + 1, or 1 on an empty table.
        ''' </summary>
        Public Function GeraId(ByVal tabela As String, ByVal coluna As String, ByVal filtro As String) As Integer
            ' Example: ids 1, 2 and 5 give 6. filtro is added as a WHERE clause. The query uses
            ' the shared connection, so inside an open transaction it also sees rows that are not
            ' yet committed.
            Dim sql As String = "SELECT MAX(" & coluna & ") AS ULTIMO FROM " & tabela
            If filtro <> "" Then sql &= " WHERE " & filtro
            Dim ultimo As Object = ExecutaSQLRetornaDSstr(sql).Tables(0).Rows(0)("ULTIMO")
            If IsDBNull(ultimo) Then Return 1
            Return CInt(ultimo) + 1
        End Function
    End Class

End Namespace
