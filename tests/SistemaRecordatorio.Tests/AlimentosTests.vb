''' <summary>
''' Recording foods on tab 2 of the main window, adding a food that is not in the base
''' (frmInserirNovo), deleting such a food, and deleting recorded foods from the grid; each
''' through Main.main as a user runs it.
''' </summary>
Public Class AlimentosTests

    Private Const Recusa As String = "Você não pode escolher outro aluno sem ter terminado este. Caso não seja possível prosseguir com este aluno, apague os alimentos incompletos."

    Public Sub New()
        Roteiro.BancoNovo()
    End Sub

    ''' <summary>School 1, tab 0 → 1 (its first pupil, ANA CLARA SOUZA) → 2; responder answers the five questions first.</summary>
    Private Shared Sub AteAlimentos(ByVal p As frmPrincipal, ByVal responder As Boolean)
        p.txtCodEscola.Text = "1"
        p.btnProximo.PerformClick()
        If responder Then Roteiro.Responde(p)
        p.btnProximo.PerformClick()
    End Sub

    ''' <summary>On tab 2, TAPIOCA (not in the base) saved, which opens frmInserirNovo.</summary>
    Private Shared Sub AteInserirNovo(ByVal p As frmPrincipal)
        AteAlimentos(p, True)
        p.txtAlimentacao.Text = "TAPIOCA"
        p.btnSalvaAlimento.PerformClick()
    End Sub

    ''' <summary>Types the text and takes the first food listed, as Enter on cmbAlimento does.</summary>
    Private Shared Sub Escolhe(ByVal p As frmPrincipal, ByVal texto As String)
        p.txtAlimentacao.Text = texto
        Roteiro.Dispara(p.cmbAlimento, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
    End Sub

    Private Shared Function Itens(ByVal c As ComboBox) As String()
        Return c.Items.Cast(Of Object)().Select(Function(i) i.ToString()).ToArray()
    End Function

    Private Shared Function Adicoes(ByVal p As frmPrincipal) As Boolean()
        Return {p.cmbAdicao2.Enabled, p.cmbAdicao3.Enabled, p.cmbAdicao4.Enabled, p.cmbAdicao5.Enabled}
    End Function

    ''' <summary>The recorded foods' grid as "ID|food|preparation|hour|place" rows.</summary>
    Private Shared Function Grade(ByVal p As frmPrincipal) As String()
        Return p.DataGridViewAlimentosAdicionados.Rows.Cast(Of DataGridViewRow)() _
            .Select(Function(l) String.Join("|", Enumerable.Range(2, 5).Select(Function(c) Convert.ToString(l.Cells(c).Value)))).ToArray()
    End Function

    ''' <summary>Clicks column 0 (delete) of the grid's first row.</summary>
    Private Shared Sub ExcluiPrimeira(ByVal p As frmPrincipal)
        Roteiro.Clica(p.DataGridViewAlimentosAdicionados, 0, 0)
    End Sub

    ''' <summary>The rows of a query, each with its columns joined by "|".</summary>
    ''' <summary>
    ''' Picking a food fills its lists (additions 2–5 enabled by the number of additions), and
    ''' what is set is saved and listed; a food with no unit is refused until one is chosen. The
    ''' answers are coded as DoInsertAlimento does: question 5 unanswered (4 is "não") as 2,
    ''' frequency 4 for rb3 and for none, atypical day Sim 1 / Não 2.
    ''' </summary>
    <Fact>
    Public Sub Alimento_escolhido_preenche_as_listas_e_salvo_aparece_na_grade_com_as_respostas()
        Dim ontem As Date = Today.AddDays(-1)
        Dim r As New Roteiro
        r.Passo(Sub(f)
                    Dim p As frmPrincipal = CType(f, frmPrincipal)
                    p.txtCodEscola.Text = "1"
                    p.btnProximo.PerformClick()
                    Roteiro.Responde(p)
                    p.rb3.Checked = True
                    p.btnProximo.PerformClick()
                    Escolhe(p, "CAF")
                    Assert.Equal({True, False, False, False}, Adicoes(p))
                    Escolhe(p, "PÃO")
                    Assert.Equal("PÃO FRANCÊS", p.txtAlimentacao.Text)
                    Assert.Equal({"", "NÃO SE APLICA", "ASSADO"}, Itens(p.cmbPreparacao))
                    Assert.Equal({"", "UNIDADE MÉDIA", "UNIDADE PEQUENA"}, Itens(p.cmbUnidade))
                    Assert.Equal({" ", "MANTEIGA", "MARGARINA", "QUEIJO", "REQUEIJÃO"}, Itens(p.cmbAdicao))
                    Assert.Equal({True, True, True, False}, Adicoes(p))
                    p.cmbHora.SelectedIndex = p.cmbHora.FindStringExact("8")
                    p.cmbLocal.SelectedIndex = 1
                    p.cmbOcasiao.SelectedIndex = 2
                    p.cmbPreparacao.SelectedIndex = 2
                    p.cmbUnidade.SelectedIndex = 1
                    p.cmbAdicao.SelectedIndex = 1
                    p.txtQuantidade.Text = "2"
                    p.DateTimePicker1.Value = ontem
                    p.rbSimRecordatorio.Checked = True
                    p.btnSalvaAlimento.PerformClick()
                    Assert.Equal("", p.txtAlimentacao.Text)
                    Escolhe(p, "LEITE")
                    Assert.Equal({False, False, False, False}, Adicoes(p))
                    p.rb3.Checked = False
                    p.rbNaoRecordatorio.Checked = True
                    p.btnSalvaAlimento.PerformClick()
                    Assert.Equal("LEITE INTEGRAL", p.txtAlimentacao.Text)
                    p.cmbUnidade.SelectedIndex = 1
                    p.btnSalvaAlimento.PerformClick()
                    Assert.Equal({"1|PÃO FRANCÊS|ASSADO|8|EM CASA", "2|LEITE INTEGRAL||8|EM CASA"}, Grade(p))
                    p.Close()
                End Sub)
        r.Executar(AddressOf Main.main)

        Assert.Equal({"Salvo com Sucesso!", "Unidade deve ser preenchida!", "Salvo com Sucesso!"}, r.Mensagens)
        Dim datas As String = Today.ToString("dd\/MM\/yyyy") & "|" & ontem.ToString("dd\/MM\/yyyy")
        Dim respostas As String = "1|1|1|1|1|1|1|1|1|2|2|2|2|2|2|2"
        Assert.Equal({"1|3|8|2|3|3|8|2|3|0|0|0|0|" & datas & "|1|4|" & respostas,
                      "1|4|8|2|3|0|5|2|0|0|0|0|0|" & datas & "|2|4|" & respostas},
                     Roteiro.Tabela("SELECT ENTREVISTADO_ID, ALIMENTO_ID, HORA, LOCAL_ID, OCASIAO_ID, PREPARACAO_ID, TIPO_UNIDADE_ID, QUANTIDADE, " &
                            "ADICAO_ID, ADICAO_ID_2, ADICAO_ID_3, ADICAO_ID_4, ADICAO_ID_5, DATA, DIA_RECORDADO, ATIPICO, UTILIZA_FREQUENTEMENTE, " &
                            "HABITO, UTILIZOU_1, UTILIZOU_2, UTILIZOU_3, UTILIZOU_4, UTILIZOU_5, UTILIZOU_6, UTILIZOU_7, UTILIZOU_8, FAZ_DIETA, " &
                            "DIETA_PARA_1, DIETA_PARA_2, DIETA_PARA_3, DIETA_PARA_4, DIETA_PARA_5, DIETA_PARA_6 FROM T_ALIMENTACAO ORDER BY ID"))
    End Sub

    ''' <summary>
    ''' A typed name that matches nothing opens frmInserirNovo, which lists the seeded units in
    ''' their group's colour and the preparations (0 and 5 left out, 999 shown as 99), asks for a
    ''' preparation and then a unit, ticks a group's units from its box (cb10 is group 99), and
    ''' saves the food as new (CODALIMENTO 1) with its links.
    ''' </summary>
    <Fact>
    Public Sub Alimento_fora_da_base_e_incluido_com_preparacao_e_as_unidades_do_grupo()
        Dim r As New Roteiro
        r.Passo(Sub(f)
                    Dim p As frmPrincipal = CType(f, frmPrincipal)
                    AteInserirNovo(p)
                    Assert.Equal("", p.txtAlimentacao.Text)
                    p.Close()
                End Sub)
        r.Passo(Sub(f)
                    Dim n As frmInserirNovo = CType(f, frmInserirNovo)
                    Dim medidas As List(Of CheckBox) = n.pnlMedida.Controls.OfType(Of CheckBox)().ToList()
                    Dim preparos As List(Of CheckBox) = n.pnlPreparo.Controls.OfType(Of CheckBox)().ToList()
                    Dim marcadas As Func(Of String()) = Function() medidas.Where(Function(m) m.Checked).Select(Function(m) m.Text).ToArray()
                    Assert.Equal("TAPIOCA", n.txtAlimento.Text)
                    Assert.Equal({"1 - COLHER DE CHÁ", "1 - COLHER DE SERVIR", "1 - COLHER DE SOPA", "2 - COPO AMERICANO", "2 - COPO DUPLO", "2 - XÍCARA",
                                  "3 - UNIDADE GRANDE", "3 - UNIDADE MÉDIA", "3 - UNIDADE PEQUENA", "4 - FATIA", "4 - PEDAÇO", "5 - CONCHA", "5 - PRATO RASO",
                                  "6 - LATA", "99 - GRAMA"}, medidas.Select(Function(m) m.Text))
                    Dim caixas As New Dictionary(Of String, CheckBox) From {{"1", n.cb1}, {"2", n.cb2}, {"3", n.cb3}, {"4", n.cb4}, {"5", n.cb5}, {"6", n.cb6}, {"99", n.cb10}}
                    Assert.All(medidas, Sub(m) Assert.Equal(caixas(m.Text.Split(" "c)(0)).BackColor, m.BackColor))
                    Assert.Equal({"1 - COZIDO", "2 - FRITO", "3 - ASSADO", "4 - GRELHADO", "6 - CRU", "99 - OUTRA PREPARAÇÃO"}, preparos.Select(Function(c) c.Text))
                    Assert.Equal("999", preparos.Last().Tag)
                    n.btnSalvaAlimento.PerformClick()
                    preparos(2).Checked = True
                    n.btnSalvaAlimento.PerformClick()
                    n.cb10.Checked = True
                    Assert.Equal({"99 - GRAMA"}, marcadas())
                    n.cb10.Checked = False
                    n.cb1.Checked = True
                    Assert.Equal({"1 - COLHER DE CHÁ", "1 - COLHER DE SERVIR", "1 - COLHER DE SOPA"}, marcadas())
                    n.btnSalvaAlimento.PerformClick()
                End Sub)
        r.Executar(AddressOf Main.main)

        Assert.Equal({"O alimento ""TAPIOCA"" não consta em nossa base de dados. Dejesa adicioná-lo?", "É obrigátorio escolher a preparação",
                      "É obrigátorio escolher a unidade", "Salvo com Sucesso!"}, r.Mensagens)
        Assert.Equal({"15|TAPIOCA"}, Roteiro.Tabela("SELECT ID, NOME FROM T_ALIMENTO WHERE CODALIMENTO = @p0", 1))
        Assert.Equal({"3"}, Roteiro.Tabela("SELECT PREPARACAO_ID FROM T_ALIMENTO_PREPARACAO WHERE ALIMENTO_ID = @p0", 15))
        Assert.Equal({"1", "2", "3"}, Roteiro.Tabela("SELECT TIPO_UNIDADE_ID FROM T_ALIMENTO_TIPOUNIDADE WHERE ALIMENTO_ID = @p0 ORDER BY 1", 15))
    End Sub

    ''' <summary>Adding a new food when a unit link can't be written (its table is away): the food is not kept and the failure is told.</summary>
    <Fact>
    Public Sub Alimento_fora_da_base_cuja_ligacao_falha_nao_fica_gravado()
        Roteiro.Executa("ALTER TABLE T_ALIMENTO_TIPOUNIDADE RENAME TO T_FORA")
        Dim r As New Roteiro
        r.Passo(Sub(f)
                    AteInserirNovo(CType(f, frmPrincipal))
                    f.Close()
                End Sub)
        r.Passo(Sub(f)
                    Dim n As frmInserirNovo = CType(f, frmInserirNovo)
                    n.pnlPreparo.Controls.OfType(Of CheckBox)().First().Checked = True
                    n.cb1.Checked = True
                    n.btnSalvaAlimento.PerformClick()
                End Sub)
        r.Executar(AddressOf Main.main)
        Assert.Equal("Erro: Operação não realizada", r.Mensagens.Last())
        Assert.Empty(Roteiro.Tabela("SELECT ID FROM T_ALIMENTO WHERE ID = @p0 UNION ALL SELECT ALIMENTO_ID FROM T_ALIMENTO_PREPARACAO WHERE ALIMENTO_ID = @p0", 15))
    End Sub

    ''' <summary>
    ''' Only a food added as new (CODALIMENTO 1) shows btnExcluirAlimentonovo; deleting it takes
    ''' its records of every pupil and its links, and leaves the other records. While one of the
    ''' four deletes fails (its table is away) the delete is refused and nothing is taken.
    ''' </summary>
    <Fact>
    Public Sub Alimento_incluido_como_novo_e_excluido_com_seus_registros_e_ligacoes()
        Roteiro.NovoAlimento(15, "TAPIOCA", 1, 1)
        Roteiro.Registra(1, 15, 8, 1, 1)
        Roteiro.Registra(2, 15, 9, 1, 1)
        Roteiro.Registra(1, 1, 12, 1, 1)
        Dim r As New Roteiro
        r.Passo(Sub(f)
                    Dim p As frmPrincipal = CType(f, frmPrincipal)
                    AteAlimentos(p, False)
                    Escolhe(p, "ARR")
                    Assert.False(p.btnExcluirAlimentonovo.Visible)
                    Escolhe(p, "TAP")
                    Assert.True(p.btnExcluirAlimentonovo.Visible)
                    Roteiro.Executa("ALTER TABLE T_ALIMENTO_TIPOUNIDADE RENAME TO T_FORA")
                    p.btnExcluirAlimentonovo.PerformClick()
                    Assert.Equal(5, Roteiro.Tabela("SELECT ID FROM T_ALIMENTACAO UNION ALL SELECT ID FROM T_ALIMENTO WHERE ID = @p0 " &
                                                   "UNION ALL SELECT ALIMENTO_ID FROM T_ALIMENTO_PREPARACAO WHERE ALIMENTO_ID = @p0", 15).Length)
                    Roteiro.Executa("ALTER TABLE T_FORA RENAME TO T_ALIMENTO_TIPOUNIDADE")
                    Escolhe(p, "TAP")
                    p.btnExcluirAlimentonovo.PerformClick()
                    Assert.False(p.btnExcluirAlimentonovo.Visible)
                    Assert.Equal({"3|ARROZ BRANCO|COZIDO|12|EM CASA"}, Grade(p))
                    p.Close()
                End Sub)
        r.Executar(AddressOf Main.main)

        Assert.Equal({"Deseja excluir esse?", "Erro: Delete!", "Erro: Operação não realizada", "Deseja excluir esse?", "Excluído com Sucesso!"}, r.Mensagens)
        Assert.Empty(Roteiro.Tabela("SELECT ID FROM T_ALIMENTO WHERE ID = @p0 UNION ALL SELECT ALIMENTO_ID FROM T_ALIMENTO_PREPARACAO WHERE ALIMENTO_ID = @p0 " &
                                    "UNION ALL SELECT ALIMENTO_ID FROM T_ALIMENTO_TIPOUNIDADE WHERE ALIMENTO_ID = @p0", 15))
        Assert.Equal({"3"}, Roteiro.Tabela("SELECT ID FROM T_ALIMENTACAO"))
    End Sub

    ''' <summary>
    ''' A recorded food is deleted from grid column 0 only when
    ''' confirmed; going back to the pupils is refused while the grid has foods, allowed once it is
    ''' empty, and refused again once a food is recorded. A food chosen before the deletes is still
    ''' the one saved.
    ''' </summary>
    <Fact>
    Public Sub Alimento_registrado_excluido_da_grade_e_volta_ao_aluno_so_com_a_grade_vazia()
        Roteiro.Registra(1, 3, 8, 3, 8)
        Roteiro.Registra(1, 1, 12, 1, 1)
        Roteiro.Registra(2, 1, 12, 1, 1)
        Dim r As New Roteiro
        r.Passo(Sub(f)
                    Dim p As frmPrincipal = CType(f, frmPrincipal)
                    AteAlimentos(p, False)
                    Escolhe(p, "BAN")
                    p.btnAnterior.PerformClick()
                    Assert.Equal(2, p.TabControl1.SelectedIndex)
                    r.Confirmar = False
                    ExcluiPrimeira(p)
                    Assert.Equal(2, p.DataGridViewAlimentosAdicionados.RowCount)
                    r.Confirmar = True
                    ExcluiPrimeira(p)
                    Assert.Equal({"2|ARROZ BRANCO|COZIDO|12|EM CASA"}, Grade(p))
                    p.btnAnterior.PerformClick()
                    Assert.Equal(2, p.TabControl1.SelectedIndex)
                    ExcluiPrimeira(p)
                    p.btnAnterior.PerformClick()
                    Assert.Equal(1, p.TabControl1.SelectedIndex)
                    p.btnProximo.PerformClick()
                    p.cmbUnidade.SelectedIndex = 1
                    p.btnSalvaAlimento.PerformClick()
                    Assert.Equal({"4|BANANA PRATA||1|NA RUA"}, Grade(p))
                    p.btnAnterior.PerformClick()
                    Assert.Equal(2, p.TabControl1.SelectedIndex)
                    p.Close()
                End Sub)
        r.Executar(AddressOf Main.main)

        Assert.Equal({Recusa, "Deseja deletar esse Alimento?", "Deseja deletar esse Alimento?", "Excluído com Sucesso!", Recusa,
                      "Deseja deletar esse Alimento?", "Excluído com Sucesso!", "Salvo com Sucesso!", Recusa}, r.Mensagens)
        Assert.Equal({"3|2|1", "4|1|6"}, Roteiro.Tabela("SELECT ID, ENTREVISTADO_ID, ALIMENTO_ID FROM T_ALIMENTACAO ORDER BY ID"))
    End Sub

End Class
