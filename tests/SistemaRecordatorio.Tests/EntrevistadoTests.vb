''' <summary>
''' The register of pupils (interviewees), frmCadastroEntrevistado on frmCadastro, opened as
''' btnEntrevistador opens it. A step that opens a modal window checks its results after the
''' click returns.
''' </summary>
Public Class EntrevistadoTests

    ''' <summary>
    ''' BancoNovo before every test leaves six pupils, so a new pupil takes number 7 and the grids
    ''' start with six rows.
    ''' </summary>
    Public Sub New()
        Roteiro.BancoNovo()
    End Sub

    <Fact>
    Public Sub Aluno_novo_ganha_o_proximo_numero_e_aparece_na_lista_de_alunos_da_tela_principal()
        Dim r As New Roteiro
        r.Passo(Sub(f)
                    Dim p As frmPrincipal = CType(f, frmPrincipal)
                    p.btnEntrevistador.PerformClick()
                    ' Once the register closes, Próximo moves to tab 1, whose pupil list already
                    ' holds the new pupil with number, name and birth date.
                    p.btnProximo.PerformClick()
                    Assert.Equal(1, p.TabControl1.SelectedIndex)
                    Assert.Contains("7 GABRIELA NUNES 2012-08-04", p.cmbAluno.Items.Cast(Of cNumeroDescricao3)().Select(Function(i) CStr(i.numero) & " " & i.Descricao & " " & i.Descricao2))
                    ' Back on tab 0 btnSair is visible again; PerformClick does nothing on a
                    ' hidden button.
                    p.TabControl1.SelectedIndex = 0
                    p.btnSair.PerformClick()
                End Sub)
        r.Passo(Sub(f)
                    Dim t As frmCadastroEntrevistado = CType(f, frmCadastroEntrevistado)
                    t.btnNovo.PerformClick()
                    t.txtNome.Text = "GABRIELA NUNES"
                    ' FindStringExact returns -1 when the text is missing, which would leave the
                    ' list with no selection.
                    t.cmbSexo.SelectedIndex = t.cmbSexo.FindStringExact("F")
                    t.dtpNascimento.Value = New Date(2012, 8, 4)
                    t.cmbEscola.SelectedIndex = t.cmbEscola.FindStringExact("COLÉGIO MACHADO DE ASSIS")
                    t.btnSalvar.PerformClick()
                    Assert.Contains(Roteiro.Linhas(t.gridOpcao), Function(l) CStr(l.Cells("ID_ALUNO").Value) = "7" AndAlso CStr(l.Cells("NOME_ESCOLA").Value) = "COLÉGIO MACHADO DE ASSIS")
                    t.btnSair.PerformClick()
                End Sub)
        r.Executar(AddressOf Main.main)
        ' Tabela joins the columns with |: the date is stored as yyyy-MM-dd, and 2 is the code of
        ' COLÉGIO MACHADO DE ASSIS, the school first in the list.
        Assert.Equal({"7|GABRIELA NUNES|F|2012-08-04|2"}, Roteiro.Tabela("SELECT * FROM T_ALUNO WHERE ID_ALUNO = @p0", 7))
        Assert.Equal({mMensagem.cMSG_01}, r.Mensagens)
    End Sub

    <Fact>
    Public Sub Aluno_escolhido_na_grade_e_alterado_e_excluido()
        Dim r As New Roteiro
        r.Passo(Sub(f)
                    Dim t As frmCadastroEntrevistado = CType(f, frmCadastroEntrevistado)
                    ' Choosing pupil 3 in the grid fills the edit fields, the date shown as
                    ' dd/MM/yyyy.
                    Roteiro.Escolhe(t.gridOpcao, "ID_ALUNO", "3")
                    Assert.Equal({"CARLA MENDES", "F", "14/07/2011", "COLÉGIO MACHADO DE ASSIS"}, {t.txtNome.Text, t.cmbSexo.Text, t.dtpNascimento.Value.ToString("dd/MM/yyyy"), t.cmbEscola.Text})
                    t.txtNome.Text = "CARLA MENDES SILVA"
                    t.btnSalvar.PerformClick()
                    Assert.Equal("CARLA MENDES SILVA", Roteiro.Linhas(t.gridOpcao).Single(Function(l) CStr(l.Cells("ID_ALUNO").Value) = "3").Cells("NOME").Value)
                    Roteiro.Escolhe(t.gridOpcao, "ID_ALUNO", "3")
                    ' Excluding removes pupil 3 from the grid and from T_ALUNO; the save and the
                    ' delete give the three messages in the asserted order.
                    t.btnExcluir.PerformClick()
                    Assert.Equal({"1", "2", "4", "5", "6"}, Roteiro.Linhas(t.gridOpcao).Select(Function(l) CStr(l.Cells("ID_ALUNO").Value)))
                    t.Close()
                End Sub)
        ' Opens the register straight as a modal window, with no main window behind it.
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
                    ' Index 1 is a school, so the empty name is refused first; index 0 counts as
                    ' no school, refused once the name is filled.
                    t.cmbEscola.SelectedIndex = 1
                    t.btnSalvar.PerformClick()
                    t.txtNome.Text = "GABRIELA NUNES"
                    t.cmbEscola.SelectedIndex = 0
                    t.btnSalvar.PerformClick()
                    ' Neither refused save added a row, so the grid still has six.
                    Assert.Equal(6, t.gridOpcao.RowCount)
                    t.Close()
                End Sub)
        r.Executar(Sub() Main.Forms.AbreFormModal("frmCadastroEntrevistado"))
        Assert.Equal({"Nome obrigatório!", "Escola obrigatória!"}, r.Mensagens)
        Assert.Equal(6, Roteiro.Tabela("SELECT ID_ALUNO FROM T_ALUNO").Length)
    End Sub

End Class
