''' <summary>
''' J16: the register of pupils (interviewees), frmCadastroEntrevistado on frmCadastro, opened as
''' btnEntrevistador opens it. A step that opens a modal window checks its results after the
''' click returns.
''' </summary>
Public Class EntrevistadoTests

    Public Sub New()
        Roteiro.BancoNovo()
    End Sub

    Private Shared Function Linhas(ByVal t As frmCadastroEntrevistado) As List(Of DataGridViewRow)
        Return t.gridOpcao.Rows.Cast(Of DataGridViewRow)().ToList()
    End Function

    ''' <summary>Clicks the grid row of the pupil (a test can't click a cell, hence OnCellClick).</summary>
    Private Shared Sub Escolher(ByVal t As frmCadastroEntrevistado, ByVal id As String)
        Dim linha As DataGridViewRow = Linhas(t).First(Function(l) CStr(l.Cells("ID_ALUNO").Value) = id)
        t.gridOpcao.CurrentCell = linha.Cells("NOME")
        Roteiro.Dispara(t.gridOpcao, "OnCellClick", New DataGridViewCellEventArgs(1, linha.Index))
    End Sub

    <Fact>
    Public Sub Aluno_novo_ganha_o_proximo_numero_e_aparece_na_lista_de_alunos_da_tela_principal()
        Dim r As New Roteiro
        r.Passo(Sub(f)
                    Dim p As frmPrincipal = CType(f, frmPrincipal)
                    p.btnEntrevistador.PerformClick()
                    p.btnProximo.PerformClick()
                    Assert.Equal(1, p.TabControl1.SelectedIndex)
                    Assert.Contains("7 GABRIELA NUNES 2012-08-04", p.cmbAluno.Items.Cast(Of cNumeroDescricao3)().Select(Function(i) CStr(i.numero) & " " & i.Descricao & " " & i.Descricao2))
                    p.TabControl1.SelectedIndex = 0
                    p.btnSair.PerformClick()
                End Sub)
        r.Passo(Sub(f)
                    Dim t As frmCadastroEntrevistado = CType(f, frmCadastroEntrevistado)
                    t.btnNovo.PerformClick()
                    t.txtNome.Text = "GABRIELA NUNES"
                    t.cmbSexo.SelectedIndex = t.cmbSexo.FindStringExact("F")
                    t.dtpNascimento.Value = New Date(2012, 8, 4)
                    t.cmbEscola.SelectedIndex = t.cmbEscola.FindStringExact("COLÉGIO MACHADO DE ASSIS")
                    t.btnSalvar.PerformClick()
                    Assert.Contains(Linhas(t), Function(l) CStr(l.Cells("ID_ALUNO").Value) = "7" AndAlso CStr(l.Cells("NOME_ESCOLA").Value) = "COLÉGIO MACHADO DE ASSIS")
                    t.btnSair.PerformClick()
                End Sub)
        r.Executar(AddressOf Main.main)
        Assert.Equal({"7|GABRIELA NUNES|F|2012-08-04|2"}, Roteiro.Tabela("SELECT * FROM T_ALUNO WHERE ID_ALUNO = @p0", 7))
        Assert.Equal({mMensagem.cMSG_01}, r.Mensagens)
    End Sub

    <Fact>
    Public Sub Aluno_escolhido_na_grade_e_alterado_e_excluido()
        Dim r As New Roteiro
        r.Passo(Sub(f)
                    Dim t As frmCadastroEntrevistado = CType(f, frmCadastroEntrevistado)
                    Escolher(t, "3")
                    Assert.Equal({"CARLA MENDES", "F", "14/07/2011", "COLÉGIO MACHADO DE ASSIS"}, {t.txtNome.Text, t.cmbSexo.Text, t.dtpNascimento.Value.ToString("dd/MM/yyyy"), t.cmbEscola.Text})
                    t.txtNome.Text = "CARLA MENDES SILVA"
                    t.btnSalvar.PerformClick()
                    Assert.Equal("CARLA MENDES SILVA", Linhas(t).Single(Function(l) CStr(l.Cells("ID_ALUNO").Value) = "3").Cells("NOME").Value)
                    Escolher(t, "3")
                    t.btnExcluir.PerformClick()
                    Assert.Equal({"1", "2", "4", "5", "6"}, Linhas(t).Select(Function(l) CStr(l.Cells("ID_ALUNO").Value)))
                    t.Close()
                End Sub)
        r.Executar(Sub() Main.Forms.AbreFormModal("frmCadastroEntrevistado"))
        Assert.Equal({mMensagem.cMSG_04, mMensagem.cMSG_05, mMensagem.cMSG_03}, r.Mensagens)
        Assert.Empty(Roteiro.Tabela("SELECT * FROM T_ALUNO WHERE ID_ALUNO = @p0", 3))
    End Sub

    <Fact>
    Public Sub Salvar_recusa_nome_vazio_e_escola_nao_escolhida()
        Dim r As New Roteiro
        r.Passo(Sub(f)
                    Dim t As frmCadastroEntrevistado = CType(f, frmCadastroEntrevistado)
                    t.btnNovo.PerformClick()
                    t.cmbEscola.SelectedIndex = 1
                    t.btnSalvar.PerformClick()
                    t.txtNome.Text = "GABRIELA NUNES"
                    t.cmbEscola.SelectedIndex = 0
                    t.btnSalvar.PerformClick()
                    Assert.Equal(6, t.gridOpcao.RowCount)
                    t.Close()
                End Sub)
        r.Executar(Sub() Main.Forms.AbreFormModal("frmCadastroEntrevistado"))
        Assert.Equal({"Nome obrigatório!", "Escola obrigatória!"}, r.Mensagens)
        Assert.Equal(6, Roteiro.Tabela("SELECT ID_ALUNO FROM T_ALUNO").Length)
    End Sub

End Class
