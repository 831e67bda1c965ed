''' <summary>
''' The class register (frmTurma on frmCadastro), opened as Button8 opens it.
''' A step that opens a modal window checks its results after the click returns.
''' </summary>
Public Class TurmaTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts from the freshly built
    ''' database with new Msg and Forms objects.
    ''' </summary>
    Public Sub New()
        Roteiro.BancoNovo()
    End Sub

    <Fact>
    Public Sub Turma_nova_da_escola_ganha_o_proximo_ID_e_aparece_na_grade_e_na_tela_principal()
        Dim r As New Roteiro
        ' The first step runs on frmPrincipal, the window Main.main shows. Button8 opens frmTurma
        ' modally, so PerformClick returns only after the second step has run on that window.
        r.Passo(Sub(f)
                    Dim p As frmPrincipal = CType(f, frmPrincipal)
                    p.txtCodEscola.Text = "1"
                    p.TabControl1.SelectedIndex = 1
                    p.Button8.PerformClick()
                    ' The combo shows class 32 only after the register closes, which proves the
                    ' main window reloads its classes.
                    Assert.Contains("32 6º ANO C", p.cmbTurma.Items.Cast(Of cNumeroDescricao)().Select(Function(i) CStr(i.numero) & " " & i.Descricao))
                    p.TabControl1.SelectedIndex = 0
                    ' Closing the main window lets Main.main return, which ends Executar.
                    p.btnSair.PerformClick()
                End Sub)
        r.Passo(Sub(f)
                    Dim t As frmTurma = CType(f, frmTurma)
                    t.btnNovo.PerformClick()
                    t.txtNome.Text = "6º ANO C"
                    t.cmbEscola.SelectedIndex = t.cmbEscola.FindStringExact("ESCOLA ESTADUAL CASTRO ALVES")
                    t.btnSalvar.PerformClick()
                    ' Saving in the fresh database must give the new class ID 32 and list it in
                    ' the grid at once.
                    Assert.Contains(Roteiro.Linhas(t.gridOpcao), Function(l) CStr(l.Cells("ID_TURMA").Value) = "32" AndAlso CStr(l.Cells("NOME_TURMA").Value) = "6º ANO C")
                    t.btnSair.PerformClick()
                End Sub)
        r.Executar(AddressOf Main.main)
        ' The save's message box is answered OK by the timer, and its text is recorded.
        Assert.Contains(mMensagem.cMSG_01, r.Mensagens)
    End Sub

    <Fact>
    Public Sub Turma_escolhida_na_grade_e_alterada_e_excluida()
        Dim r As New Roteiro
        r.Passo(Sub(f)
                    Dim t As frmTurma = CType(f, frmTurma)
                    Assert.Equal("ESCOLA ESTADUAL CASTRO ALVES", Roteiro.Linhas(t.gridOpcao).Single(Function(l) CStr(l.Cells("ID_TURMA").Value) = "12").Cells("NOME_ESCOLA").Value)
                    ' Clicking the row loads class 12 into the fields, so the save that follows
                    ' edits it instead of adding a class.
                    Roteiro.Escolhe(t.gridOpcao, "ID_TURMA", "12")
                    t.txtNome.Text = "8º ANO C"
                    t.btnSalvar.PerformClick()
                    Assert.Equal("8º ANO C", Roteiro.Linhas(t.gridOpcao).Single(Function(l) CStr(l.Cells("ID_TURMA").Value) = "12").Cells("NOME_TURMA").Value)
                    Roteiro.Escolhe(t.gridOpcao, "ID_TURMA", "21")
                    ' The Yes/No box is answered Yes because Confirmar defaults to True.
                    t.btnExcluir.PerformClick()
                    ' The IDs are compared as strings. That is safe here because all of them have
                    ' two digits.
                    Assert.Equal({"11", "12", "31"}, Roteiro.Linhas(t.gridOpcao).Select(Function(l) CStr(l.Cells("ID_TURMA").Value)).OrderBy(Function(id) id))
                    t.Close()
                End Sub)
        r.Executar(Sub() Main.Forms.AbreFormModal("frmTurma"))
        ' Distinct keeps the order in which each text first appeared, so this also checks the
        ' order of the messages.
        Assert.Equal({mMensagem.cMSG_04, mMensagem.cMSG_05, mMensagem.cMSG_03}, r.Mensagens.Distinct())
    End Sub

    <Fact>
    Public Sub Salvar_recusa_nome_vazio_e_escola_nao_escolhida()
        Dim r As New Roteiro
        r.Passo(Sub(f)
                    Dim t As frmTurma = CType(f, frmTurma)
                    t.btnNovo.PerformClick()
                    ' With an empty name, the save stops at the name check.
                    t.cmbEscola.SelectedIndex = 1
                    t.btnSalvar.PerformClick()
                    t.txtNome.Text = "6º ANO C"
                    ' Index 0 counts as no school chosen, as the test's name says.
                    t.cmbEscola.SelectedIndex = 0
                    t.btnSalvar.PerformClick()
                    ' Neither save added a row.
                    Assert.Equal(4, t.gridOpcao.RowCount)
                    t.Close()
                End Sub)
        r.Executar(Sub() Main.Forms.AbreFormModal("frmTurma"))
        Assert.Equal({"Nome obrigatório!", "Item 1 obrigatória!"}, r.Mensagens.Distinct())
    End Sub

    <Fact>
    Public Sub Pesquisa_por_nome_que_comeca_com_lista_so_as_turmas_correspondentes()
        Dim r As New Roteiro
        r.Passo(Sub(f)
                    Dim t As frmTurma = CType(f, frmTurma)
                    ' The search dialog opens modally, so this assertion runs after the second
                    ' step confirms it.
                    t.btnPesquisar.PerformClick()
                    Assert.Equal({"8º ANO B ESCOLA ESTADUAL CASTRO ALVES"}, Roteiro.Linhas(t.gridOpcao).Select(Function(l) l.Cells("NOME_TURMA").Value & " " & l.Cells("NOME_ESCOLA").Value))
                    t.Close()
                End Sub)
        r.Passo(Sub(f)
                    Dim dialogo As cPesquisaForm = CType(f, cPesquisaForm)
                    ' Each field of the dialog has a combo and a text box tagged with its index; NOME is 1.
                    Dim campos = dialogo.pnlPesquisa.Controls.Cast(Of Control)().Where(Function(c) CStr(c.Tag) = "1")
                    Dim opcao As ComboBox = campos.OfType(Of ComboBox)().Single()
                    opcao.Text = "com"
                    opcao.SelectedIndex = opcao.FindStringExact("começa com")
                    campos.OfType(Of TextBox)().Single().Text = "8"
                    ' Confirming closes the dialog and lets the first step's click return.
                    dialogo.btnConfirmar.PerformClick()
                End Sub)
        r.Executar(Sub() Main.Forms.AbreFormModal("frmTurma"))
    End Sub

End Class
