''' <summary>
''' The main window as Main opens it: start, school, class and pupil, the questions, the step
''' buttons, help mode and leaving.
''' </summary>
Public Class PrincipalTests

    Public Sub New()
        Roteiro.BancoNovo()
    End Sub

    Private Shared Function Itens(ByVal combo As ComboBox) As String()
        Return combo.Items.Cast(Of Object)().Select(Function(i) i.ToString()).ToArray()
    End Function

    ''' <summary>
    ''' Names of the visible buttons in the fixed order of this list, so each assertion fixes both
    ''' which buttons show and their order.
    ''' </summary>
    Private Shared Function Visiveis(ByVal p As frmPrincipal) As String()
        Return {p.Button1, p.Button2, p.Button3, p.Button4, p.Button5, p.Button6, p.btnAnterior, p.btnProximo, p.btnSair, p.btnBackup, p.btnEntrevistador} _
            .Where(Function(b) b.Visible).Select(Function(b) b.Name).ToArray()
    End Function

    <Fact>
    Public Sub Inicio_cria_o_banco_e_abre_na_escola_com_as_escolas_e_Sair_fecha()
        Dim banco As String = IO.Path.Combine(cBancoDados.DiretorioAplicacao, "DBRecordatorio.sdf")
        ' The connection is closed before the file is deleted; Main then has to create the
        ' database again.
        cBancoDados.TDatabase.Connected = False
        IO.File.Delete(banco)
        Dim r As New Roteiro
        r.Passo(Sub(f)
                    Dim p As frmPrincipal = CType(f, frmPrincipal)
                    ' Schools are listed by name, and the code box shows 2, the code of the first
                    ' one.
                    Assert.Equal(0, p.TabControl1.SelectedIndex)
                    Assert.Equal({"COLÉGIO MACHADO DE ASSIS", "ESCOLA ESTADUAL CASTRO ALVES", "ESCOLA MUNICIPAL CECÍLIA MEIRELES"}, Itens(p.cmbEscola))
                    Assert.Equal("2", p.txtCodEscola.Text)
                    Assert.Equal({"Button1", "btnProximo", "btnSair", "btnBackup", "btnEntrevistador"}, Visiveis(p))
                    p.btnSair.PerformClick()
                End Sub)
        r.Executar(AddressOf Main.main)
        Assert.True(IO.File.Exists(banco))
        Assert.Empty(r.Mensagens)
        ' Sair closes every form, so none is left open.
        Assert.Equal(0, Application.OpenForms.Count)
    End Sub

    <Fact>
    Public Sub Escola_pelo_codigo_ou_pela_lista_recarrega_as_turmas()
        Dim r As New Roteiro
        r.Passo(Sub(f)
                    Dim p As frmPrincipal = CType(f, frmPrincipal)
                    ' Typing a code selects the school and reloads its classes, (TODAS) first;
                    ' picking from the list writes the code back.
                    p.txtCodEscola.Text = "1"
                    Assert.Equal("ESCOLA ESTADUAL CASTRO ALVES", p.cmbEscola.Text)
                    Assert.Equal({"(TODAS)", "7º ANO A", "8º ANO B"}, Itens(p.cmbTurma))
                    p.cmbEscola.SelectedIndex = 2
                    Assert.Equal("3", p.txtCodEscola.Text)
                    Assert.Equal({"(TODAS)", "9º ANO A"}, Itens(p.cmbTurma))
                    ' A code with no school clears the selection and leaves only (TODAS).
                    p.txtCodEscola.Text = "9"
                    Assert.Equal(-1, p.cmbEscola.SelectedIndex)
                    Assert.Equal({"(TODAS)"}, Itens(p.cmbTurma))
                    p.Close()
                End Sub)
        r.Executar(AddressOf Main.main)
        Assert.Empty(r.Mensagens)
    End Sub

    <Fact>
    Public Sub Aluno_pela_lista_ou_pelo_codigo_traz_as_respostas_salvas()
        ' Pupil 3 gets a saved record, so choosing that pupil later loads the saved answers.
        Roteiro.Registra(3, 1, 12, 1, 1)
        Dim r As New Roteiro
        r.Passo(Sub(f)
                    Dim p As frmPrincipal = CType(f, frmPrincipal)
                    ' Próximo on tab 0 lists the pupils of the default school, code 2.
                    p.btnProximo.PerformClick()
                    Assert.Equal({"CARLA MENDES", "DANIEL ROCHA"}, Itens(p.cmbAluno))
                    p.txtCodAluno.Text = "3"
                    Assert.Equal("CARLA MENDES", p.cmbAluno.Text)
                    Assert.Equal("3", mFiltro.NumeroAlunoAtual)
                    Assert.All({p.rb0, p.rb0_2, p.rb0_3_G1, p.rb0_3_G8, p.rb0_4, p.rb0_5_G1, p.rb0_5_G6}, Sub(rb) Assert.True(rb.Checked))
                    ' School 1 with its first class lists that class's pupils and selects the
                    ' first, code 1, clearing the answers pupil 3 had loaded.
                    p.txtCodEscola.Text = "1"
                    p.cmbTurma.SelectedIndex = 1
                    Assert.Equal({"ANA CLARA SOUZA", "BRUNO LIMA"}, Itens(p.cmbAluno))
                    Assert.Equal("1", p.txtCodAluno.Text)
                    Assert.False(p.rb0.Checked Or p.rb0_4.Checked)
                    p.cmbAluno.SelectedIndex = p.cmbAluno.FindStringExact("BRUNO LIMA")
                    Assert.Equal("2", p.txtCodAluno.Text)
                    p.Close()
                End Sub)
        r.Executar(AddressOf Main.main)
    End Sub

    <Fact>
    Public Sub Alimentos_so_com_aluno_escolhido_e_todas_as_perguntas_respondidas()
        Dim r As New Roteiro
        r.Passo(Sub(f)
                    Dim p As frmPrincipal = CType(f, frmPrincipal)
                    ' The second Próximo finds question 1 unanswered and stays on tab 1; each
                    ' refusal shows two messages, the question and Você deve selecionar uma
                    ' opção!.
                    p.btnProximo.PerformClick()
                    p.btnProximo.PerformClick()
                    Assert.Equal(1, p.TabControl1.SelectedIndex)
                    Assert.Equal({"Button2", "btnAnterior", "btnProximo"}, Visiveis(p))
                    Roteiro.Responde(p)
                    ' With question 4 left blank the next Próximo is refused on it.
                    p.rb1_4.Checked = False
                    p.rb0_4.Checked = False
                    p.btnProximo.PerformClick()
                    ' Checking rb0_4 shows GroupBox24, question 5, which must then be answered
                    ' too; rb1_4 hides it and lets tab 2 open.
                    p.rb0_4.Checked = True
                    p.TabControl2.SelectedIndex = 4
                    Assert.True(p.GroupBox24.Visible)
                    p.btnProximo.PerformClick()
                    Assert.Equal(1, p.TabControl1.SelectedIndex)
                    p.rb1_4.Checked = True
                    Assert.False(p.GroupBox24.Visible)
                    p.btnProximo.PerformClick()
                    Assert.Equal(2, p.TabControl1.SelectedIndex)

                    ' With every pupil deleted, going back to tab 0 and forward again leaves no
                    ' pupil chosen, so the second Próximo is refused with Escolha um aluno!.
                    Roteiro.Executa("DELETE FROM T_ALUNO")
                    p.btnAnterior.PerformClick()
                    p.btnAnterior.PerformClick()
                    p.btnProximo.PerformClick()
                    p.btnProximo.PerformClick()
                    Assert.Equal(1, p.TabControl1.SelectedIndex)
                    p.Close()
                End Sub)
        r.Executar(AddressOf Main.main)
        Assert.Equal({"A pergunta: '1. Bebida'. Não foi preenchida!", "Você deve selecionar uma opção!",
                      "A pergunta: '4.Faz alguma dieta'. Não foi preenchida!", "Você deve selecionar uma opção!",
                      "A pergunta: '5.Dieta para'(opção 1). Não foi preenchida!", "Você deve selecionar uma opção!",
                      "Escolha um aluno!"}, r.Mensagens)
    End Sub

    <Fact>
    Public Sub Botoes_da_etapa_seguem_a_aba_e_Proximo_aluno_volta_a_aba_do_aluno()
        Dim r As New Roteiro
        r.Passo(Sub(f)
                    Dim p As frmPrincipal = CType(f, frmPrincipal)
                    p.btnProximo.PerformClick()
                    Assert.Equal({"Button2", "btnAnterior", "btnProximo"}, Visiveis(p))
                    Roteiro.Responde(p)
                    p.btnProximo.PerformClick()
                    Assert.Equal({"Button3", "btnAnterior", "btnProximo"}, Visiveis(p))
                    p.btnProximo.PerformClick()
                    p.btnProximo.PerformClick()
                    Assert.Equal({"Button5", "btnAnterior", "btnProximo", "btnSair", "btnEntrevistador"}, Visiveis(p))
                    p.btnProximo.PerformClick()
                    Assert.Equal({"Button6", "btnAnterior", "btnSair", "btnEntrevistador"}, Visiveis(p))
                    p.btnAnterior.PerformClick()
                    Assert.Equal(4, p.TabControl1.SelectedIndex)
                    p.btnProximo.PerformClick()
                    ' Button7 on the last tab goes back to tab 1 for the next pupil.
                    p.Button7.PerformClick()
                    Assert.Equal(1, p.TabControl1.SelectedIndex)
                    Assert.Equal({"Button2", "btnAnterior", "btnProximo"}, Visiveis(p))
                    p.Close()
                End Sub)
        r.Executar(AddressOf Main.main)
    End Sub

    <Fact>
    Public Sub Ajuda_faz_o_icone_piscar_e_parar_ao_desmarcar()
        ' The first step clicks ckAjuda and the next 25 sample picAjuda.Visible while it blinks,
        ' so both values must appear; after the second click none of the 15 samples sees it
        ' hidden.
        Dim vistos As New List(Of Boolean)
        Dim r As New Roteiro
        r.Passo(Sub(f) Roteiro.Dispara(CType(f, frmPrincipal).ckAjuda, "OnClick", EventArgs.Empty))
        For i As Integer = 1 To 25
            r.Passo(Sub(f) vistos.Add(CType(f, frmPrincipal).picAjuda.Visible))
        Next
        r.Passo(Sub(f) Roteiro.Dispara(CType(f, frmPrincipal).ckAjuda, "OnClick", EventArgs.Empty))
        For i As Integer = 1 To 15
            r.Passo(Sub(f) vistos.Add(CType(f, frmPrincipal).picAjuda.Visible))
        Next
        r.Passo(Sub(f) f.Close())
        r.Executar(AddressOf Main.main)
        Assert.Contains(False, vistos.Take(25))
        Assert.Contains(True, vistos.Take(25))
        Assert.DoesNotContain(False, vistos.Skip(25))
    End Sub

End Class
