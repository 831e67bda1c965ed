''' <summary>
''' The review (tab 3), the pupils collected, closing and the CSV export (tab 4), each run
''' from frmPrincipal as Main.main opens it.
''' </summary>
Public Class EncerramentoTests

    Private Const Poucos As String = "Atenção! Este recordatório contém poucos alimentos. Confirme com o adolescente se mais algum alimento foi ingerido."
    Private Const Esquecidos As String = "Perguntar ao adolescente se consumiu algum alimento que não tenha sido relatado, como: balas, chicletes, biscoitos, bebidas, doces, manteiga/margarina, entre outros."
    Private Const Intervalo As String = "Atenção! Intervalo maior que 3 horas sem consumir qualquer alimento! Confirmar se o adolescente realmente não ingeriu algum alimento."

    Public Sub New()
        Roteiro.BancoNovo()
    End Sub

    Private Shared Function Arquivo(ByVal nome As String) As String
        Return IO.Path.Combine(cBancoDados.DiretorioAplicacao, nome)
    End Function

    ''' <summary>
    ''' Pupil 1 chosen on tab 1 and reviewed; a food with no preparation (0, which this base
    ''' has no row for) is listed and leaves the recall incomplete until it is deleted from the review grid.
    ''' </summary>
    <Fact>
    Public Sub Revisao_pinta_incompleto_de_salmao_e_so_libera_a_aba_4_depois_de_apagado_com_os_avisos()
        Roteiro.Registra(1, 1, 12, 1, 1)    ' arroz cozido, colher de sopa
        Roteiro.Registra(1, 5, 7, 5, 4)     ' café
        Roteiro.Registra(1, 3, 9, 0, 7)     ' pão with no preparation: incomplete
        Roteiro.Registra(1, 4, 8, 5, 5)     ' leite
        Roteiro.Registra(2, 6, 10, 6, 7)    ' another pupil's food
        Roteiro.Executa("DELETE FROM T_PREPARACAO WHERE ID = @p0", 0)
        Dim r As New Roteiro
        r.Passo(Sub(f)
                    Dim p As frmPrincipal = CType(f, frmPrincipal)
                    p.txtCodEscola.Text = "1"
                    p.btnProximo.PerformClick()
                    p.txtCodAluno.Text = "1"
                    p.btnProximo.PerformClick()
                    p.btnProximo.PerformClick()
                    Assert.Equal(3, p.TabControl1.SelectedIndex)
                    Assert.Equal({"7", "8", "9", "12"}, Roteiro.Linhas(p.DataGridViewAlimentosRel).Select(Function(l) CStr(l.Cells(5).Value)))
                    Assert.Equal({Color.LightGreen, Color.LightGreen, Color.Salmon, Color.LightGreen}, Roteiro.Linhas(p.DataGridViewAlimentosRel).Select(Function(l) l.DefaultCellStyle.BackColor))
                    p.btnProximo.PerformClick()
                    Assert.Equal(3, p.TabControl1.SelectedIndex)

                    Roteiro.Clica(p.DataGridViewAlimentosRel, 0, 2)
                    Assert.Equal({"7", "8", "12"}, Roteiro.Linhas(p.DataGridViewAlimentosRel).Select(Function(l) CStr(l.Cells(5).Value)))
                    Assert.All(Roteiro.Linhas(p.DataGridViewAlimentosRel), Sub(l) Assert.Equal(Color.LightGreen, l.DefaultCellStyle.BackColor))
                    p.btnProximo.PerformClick()
                    Assert.Equal(4, p.TabControl1.SelectedIndex)
                    p.btnSair.PerformClick()
                End Sub)
        r.Executar(AddressOf Main.main)
        Assert.Equal({"O Recordátorio ainda não acabou!", "Deseja deletar esse Alimento?", Poucos, Esquecidos, Intervalo, "Excluído com Sucesso!"}, r.Mensagens)
    End Sub

    ''' <summary>
    ''' The count takes every pupil in T_ALIMENTACAO; the CSV export writes a record whose preparation has no row
    ''' with that name empty and turns a comma inside a value into a period.
    ''' </summary>
    <Fact>
    Public Sub Encerramento_conta_os_alunos_e_descarga_grava_o_csv_das_refeicoes_completas()
        Roteiro.Registra(2, 8, 13, 2, 10)
        Roteiro.Registra(1, 1, 12, 1, 1)
        Roteiro.Registra(1, 5, 7, 5, 4)
        Roteiro.Registra(3, 6, 10, 77, 7)   ' preparation 77 does not exist
        Roteiro.Executa("UPDATE T_ALIMENTACAO SET QUANTIDADE = @p0 WHERE ID = @p1", "1,5", 3)
        Dim alunos As String = Nothing
        Dim r As New Roteiro
        r.Passo(Sub(f)
                    Dim p As frmPrincipal = CType(f, frmPrincipal)
                    p.TabControl1.SelectedIndex = 4    ' the Encerramento tab clicked
                    alunos = p.lblAlunosColetados.Text
                    p.btnDescarga.PerformClick()
                    p.btnSair.PerformClick()
                End Sub)
        r.Executar(AddressOf Main.main)

        Assert.Equal("3", alunos)
        Dim respostas As String = ",1,,1" & String.Concat(Enumerable.Repeat(",1", 15)) & ",,,,,,,,"
        Assert.Equal({
            "codigo,nome do aluno,sexo,data de nascimento,alimento,codigo do alimento (POF),preparacao,codigo preparacao,horario,ocasiao de consumo, local,unidade,codigo unidade,quantidade,novo (s/n),utiliza_frequentemente,utiliza, habito, utilizou_1, utilizou_2, utilizou_3,utilizou_4, utilizou_5, utilizou_6, utilizou_7, utilizou_8, faz_dieta, dieta_para_1, dieta_para_2, dieta_para_3, dieta_para_4, dieta_para_5, dieta_para_6, adicao_id, adicao_id_2, adicao_id_3, adicao_id_4, adicao_id_5, dia_recordado, atipico",
            "1,ANA CLARA SOUZA,F,2011-03-05,ARROZ BRANCO,6300001,COZIDO,1,12,CAFE DA MANHA,EM CASA,COLHER DE SOPA,1,1,N" & respostas,
            "1,ANA CLARA SOUZA,F,2011-03-05,CAFÉ,6300005,NÃO SE APLICA,5,7,CAFE DA MANHA,EM CASA,XÍCARA,4,1.5,N" & respostas,
            "2,BRUNO LIMA,M,2010-11-21,FRANGO,6300008,FRITO,2,13,CAFE DA MANHA,EM CASA,FATIA,10,1,N" & respostas,
            "3,CARLA MENDES,F,2011-07-14,BANANA PRATA,6300006,,77,10,CAFE DA MANHA,EM CASA,UNIDADE PEQUENA,7,1,N" & respostas
        }, IO.File.ReadAllLines(Arquivo("resultado.csv")))
        Assert.Equal({"O arquivo será gravado no diretório: " & cBancoDados.DiretorioAplicacao & "\resultado.csv"}, r.Mensagens)
    End Sub

    Private Shared Function Descarga() As DataSet
        Dim lido As New DataSet
        lido.ReadXml(IO.Path.Combine(Arquivo("Descarga"), "dsRecordatorio.XML"), XmlReadMode.ReadSchema)
        Return lido
    End Function

    Private Shared Function Valores(ByVal ds As DataSet, ByVal tabela As String, ParamArray colunas() As String) As IEnumerable(Of String)
        Return ds.Tables(tabela).Rows.Cast(Of DataRow)().Select(Function(l) String.Join(" ", colunas.Select(Function(c) CStr(l(c))))).OrderBy(Function(x) x)
    End Function

    ''' <summary>
    ''' The close backs up, exports the four tables with their schema and empties T_ALIMENTACAO;
    ''' while the export is still there a close is refused and keeps the new records; once it is
    ''' gone (sent to the server), the next close exports just those.
    ''' </summary>
    <Fact>
    Public Sub Encerrar_exporta_e_esvazia_recusa_enquanto_a_descarga_existe_e_depois_exporta_so_o_novo()
        Roteiro.NovoAlimento(15, "TAPIOCA", 3, 11)
        Roteiro.Registra(1, 15, 9, 3, 11)
        Roteiro.Registra(2, 1, 12, 1, 1)
        Dim primeira As DataSet = Nothing
        Dim r As New Roteiro
        r.Passo(Sub(f)
                    Dim p As frmPrincipal = CType(f, frmPrincipal)
                    p.TabControl1.SelectedIndex = 4
                    p.btnEncerrar.PerformClick()
                    Roteiro.Registra(3, 6, 10, 6, 7)
                    p.btnEncerrar.PerformClick()
                    primeira = Descarga()
                    IO.Directory.Delete(Arquivo("Descarga"), True)    ' sent to the server
                    p.btnEncerrar.PerformClick()
                    p.btnSair.PerformClick()
                End Sub)
        r.Executar(AddressOf Main.main)

        Assert.Equal({"Deseja encerrar Coleta?", "Encerramento da coleta realizado com sucesso!", "Deseja encerrar Coleta?",
                      "Não é possível finalizar o recordatório, pois existem arquivos a serem descarregados no servidor.", "Encerramento NÃO realizado!",
                      "Deseja encerrar Coleta?", "Encerramento da coleta realizado com sucesso!"}, r.Mensagens)
        Assert.Equal(2, IO.Directory.GetFiles(Arquivo("backup")).Length)
        Assert.Equal({"T_ALIMENTO", "T_ALIMENTACAO", "T_ALIMENTO_PREPARACAO", "T_ALIMENTO_TIPOUNIDADE"}, primeira.Tables.Cast(Of DataTable)().Select(Function(t) t.TableName))
        Assert.Equal({"15 TAPIOCA"}, Valores(primeira, "T_ALIMENTO", "ID", "NOME"))
        Assert.Equal({"1 15", "2 1"}, Valores(primeira, "T_ALIMENTACAO", "ENTREVISTADO_ID", "ALIMENTO_ID"))
        Assert.Equal({"15 3"}, Valores(primeira, "T_ALIMENTO_PREPARACAO", "ALIMENTO_ID", "PREPARACAO_ID"))
        Assert.Equal({"15 11"}, Valores(primeira, "T_ALIMENTO_TIPOUNIDADE", "ALIMENTO_ID", "TIPO_UNIDADE_ID"))
        Assert.Equal({"3 6"}, Valores(Descarga(), "T_ALIMENTACAO", "ENTREVISTADO_ID", "ALIMENTO_ID"))
        Assert.Empty(Roteiro.Tabela("SELECT ID FROM T_ALIMENTACAO"))
    End Sub

    ''' <summary>
    ''' Closing when the export can't be written (a file stands where the Descarga folder goes): the
    ''' close fails and keeps the records, and what is done afterwards, a new record and a close,
    ''' is still in the database when the program is started again.
    ''' </summary>
    <Fact>
    Public Sub Encerrar_que_falha_ao_gravar_nao_perde_o_que_se_faz_depois()
        Roteiro.Registra(1, 1, 12, 1, 1)
        IO.File.WriteAllText(Arquivo("Descarga"), "")
        Dim r As New Roteiro
        r.Passo(Sub(f)
                    Dim p As frmPrincipal = CType(f, frmPrincipal)
                    p.TabControl1.SelectedIndex = 4
                    p.btnEncerrar.PerformClick()
                    IO.File.Delete(Arquivo("Descarga"))
                    Roteiro.Registra(2, 1, 12, 1, 1)
                    p.btnEncerrar.PerformClick()
                    p.btnSair.PerformClick()
                End Sub)
        r.Executar(AddressOf Main.main)
        ' The program ends and is started again.
        cBancoDados.TDatabase.Connected = False
        cBancoDados.TDatabase.Connected = True

        Assert.Equal({"Deseja encerrar Coleta?", "Erro: gera!", "Encerramento NÃO realizado!", "Deseja encerrar Coleta?", "Encerramento da coleta realizado com sucesso!"}, r.Mensagens)
        Assert.Equal({"1 1", "2 1"}, Valores(Descarga(), "T_ALIMENTACAO", "ENTREVISTADO_ID", "ALIMENTO_ID"))
        Assert.Empty(Roteiro.Tabela("SELECT ID FROM T_ALIMENTACAO"))
    End Sub

    ''' <summary>Closing when an export query fails (its table is away): the close is refused, writes nothing and keeps the records.</summary>
    <Fact>
    Public Sub Encerrar_com_consulta_que_falha_nao_grava_nem_apaga()
        Roteiro.Registra(1, 1, 12, 1, 1)
        Roteiro.Executa("ALTER TABLE T_ALIMENTO_PREPARACAO RENAME TO T_FORA")
        Dim r As New Roteiro
        r.Passo(Sub(f)
                    Dim p As frmPrincipal = CType(f, frmPrincipal)
                    p.TabControl1.SelectedIndex = 4
                    p.btnEncerrar.PerformClick()
                    p.btnSair.PerformClick()
                End Sub)
        r.Executar(AddressOf Main.main)
        Assert.Equal({"Erro: gera!", "Encerramento NÃO realizado!"}, r.Mensagens.Skip(r.Mensagens.Count - 2))
        Assert.False(IO.File.Exists(IO.Path.Combine(Arquivo("Descarga"), "dsRecordatorio.XML")))
        Assert.Single(Roteiro.Tabela("SELECT ID FROM T_ALIMENTACAO"))
    End Sub

End Class
