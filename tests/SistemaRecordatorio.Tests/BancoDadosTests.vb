Imports cBancoDados

''' <summary>
''' Tests of the cBancoDados layer itself, TQuery, TDatabase transactions, TFuncoes.GeraId and
''' cCriptografia, with no form opened.
''' </summary>
Public Class BancoDadosTests

    ''' <summary>
    ''' xUnit builds a fresh instance for every Fact, so BancoNovo runs before each test and the
    ''' fixed counts below hold whatever the test order.
    ''' </summary>
    Public Sub New()
        Roteiro.BancoNovo()
    End Sub

    Private Shared Function Consulta(ByVal sql As String, ParamArray valores() As Object) As TQuery
        Dim q As New TQuery
        q.SQL_Add(sql)
        For i As Integer = 0 To valores.Length - 1
            q.Parameter_Add("@p" & i, valores(i))
        Next
        q.Open()
        Return q
    End Function

    <Fact>
    Public Sub Banco_ausente_e_criado_pelo_script_com_os_dados_iniciais()
        Assert.True(IO.File.Exists(IO.Path.Combine(DiretorioAplicacao, "DBRecordatorio.sdf")))
        Assert.Equal(3, Consulta("SELECT ID_ESCOLA FROM T_ESCOLAS").RecordCount)
        Assert.True(Consulta("SELECT ID FROM T_ALIMENTACAO").IsEmpty)
    End Sub

    <Fact>
    Public Sub TQuery_percorre_localiza_e_reabre_mantendo_a_posicao()
        Dim q As TQuery = Consulta("SELECT ID, NOME FROM T_ALIMENTO ORDER BY ID")
        Assert.Equal(0, q.RecNo)
        Assert.Equal("ARROZ BRANCO", q.FieldByName("NOME").AsString)
        Dim lidos As Integer = 0
        ' Next until Eof visits each row once, so the loop count must equal both RecordCount and
        ' Dados.Count.
        Do While Not q.Eof
            lidos += 1
            q.Next()
        Loop
        Assert.Equal(q.RecordCount, lidos)
        Assert.Equal(q.Dados.Count, lidos)

        ' CasePartialKey ignores case and matches part of the value, so "pão" finds ID 3; Nenhuma
        ' refuses "PÃO", and "xyz" matches nothing.
        Assert.True(q.Locate("NOME", "pão", LocateOptions.CasePartialKey))
        Assert.Equal("3", q.FieldByName("ID").AsString)
        Assert.False(q.Locate("NOME", "PÃO", LocateOptions.Nenhuma))
        Assert.False(q.Locate("NOME", "xyz", LocateOptions.CasePartialKey))

        Dim insere As New TQuery
        insere.SQL_Add("INSERT INTO T_ALIMENTO (ID, NOME) VALUES (@ID, @NOME)")
        insere.Parameter_Add("@ID", 100)
        insere.Parameter_Add("@NOME", "AAA")
        insere.ExecSQL()
        ' The new row, ID 100, sorts last, so Refresh adds one to the count while RecNo stays 2,
        ' the record the cursor was on.
        q.Refresh()
        Assert.Equal(lidos + 1, q.RecordCount)
        Assert.Equal(2, q.RecNo)
        ' CODALIMENTO was left out of the INSERT and reads back through AsString as an empty
        ' string.
        Assert.Equal("", Consulta("SELECT CODALIMENTO FROM T_ALIMENTO WHERE ID = @p0", 100).FieldByName("CODALIMENTO").AsString)
    End Sub

    <Fact>
    Public Sub ExecSQL_na_transacao_Rollback_desfaz_e_Commit_mantem()
        Dim q As New TQuery
        q.SQL_Add("INSERT INTO T_ADICAO (ID, NOME) VALUES (@ID, @NOME)")
        q.Parameter_Add("@ID", 50)
        q.Parameter_Add("@NOME", "MEL")
        ' The insert is visible to Consulta inside the open transaction and gone after Rollback;
        ' the same q, parameters still bound, runs again and Commit keeps it.
        TDatabase.StartTransaction()
        q.ExecSQL()
        Assert.Equal(1, Consulta("SELECT ID FROM T_ADICAO WHERE NOME = @p0", "MEL").RecordCount)
        TDatabase.Rollback()
        Assert.True(Consulta("SELECT ID FROM T_ADICAO WHERE NOME = @p0", "MEL").IsEmpty)

        TDatabase.StartTransaction()
        q.ExecSQL()
        TDatabase.Commit()
        Assert.Equal("50", Consulta("SELECT ID FROM T_ADICAO WHERE NOME = @p0", "MEL").FieldByName("ID").AsString)
    End Sub

    <Fact>
    Public Sub GeraId_da_o_proximo_livre_e_1_na_tabela_vazia()
        Dim funcoes As New TFuncoes
        ' An empty table gives 1; the other numbers are the next free IDs of the seeded rows, the
        ' third argument narrowing T_TURMA to school 1.
        Assert.Equal(1, funcoes.GeraId("T_ALIMENTACAO", "ID", ""))
        Assert.Equal(15, funcoes.GeraId("T_ALIMENTO", "ID", ""))
        Assert.Equal(13, funcoes.GeraId("T_TURMA", "ID_TURMA", "ID_ESCOLA = 1"))
    End Sub

    <Fact>
    Public Sub Criptografia_Decifrar_desfaz_Cifrar()
        ' A random folder under the temp path keeps runs apart and is deleted with its files at
        ' the end.
        Dim pasta As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(pasta)
        Dim original As String = IO.Path.Combine(pasta, "a.xml")
        IO.File.WriteAllText(original, "<T_ALIMENTO><ID>1</ID></T_ALIMENTO>")
        Dim cripto As New cCriptografia
        ' One instance with one key ciphers and deciphers; the ciphered bytes must differ from the
        ' text, and deciphering must give the text back.
        cripto.criaChave(12345678)
        cripto.Cifrar(original, IO.Path.Combine(pasta, "a_#.XML"))
        Assert.NotEqual(IO.File.ReadAllBytes(original), IO.File.ReadAllBytes(IO.Path.Combine(pasta, "a_#.XML")))
        cripto.Decifrar(IO.Path.Combine(pasta, "a_#.XML"), IO.Path.Combine(pasta, "b.xml"))
        Assert.Equal(IO.File.ReadAllText(original), IO.File.ReadAllText(IO.Path.Combine(pasta, "b.xml")))
        IO.Directory.Delete(pasta, True)
    End Sub

End Class
