''' <summary>
''' A recorded food changed in frmMedida, opened from the review grid of frmPrincipal as a user
''' clicks its second column.
''' </summary>
Public Class MedidaTests

    Public Sub New()
        Roteiro.BancoNovo()
    End Sub

    ''' <summary>
    ''' Column order the expected row "9|2|2|1|3|7|3" is read against.
    ''' </summary>
    Private Const Registro As String = "SELECT HORA, QUANTIDADE, LOCAL_ID, OCASIAO_ID, PREPARACAO_ID, TIPO_UNIDADE_ID, ADICAO_ID FROM T_ALIMENTACAO"

    <Fact>
    Public Sub Alimento_sem_unidade_completado_no_frmMedida_libera_a_revisao_e_Sair_nao_muda_nada()
        ' Unit 0 leaves the record incomplete, so the review grid paints it Salmon.
        Roteiro.Registra(1, 3, 9, 3, 0)    ' pão francês, assado, no unit
        Dim antes As String() = Roteiro.Tabela(Registro)
        Dim r As New Roteiro
        r.Passo(Sub(f)
                    Dim p As frmPrincipal = CType(f, frmPrincipal)
                    p.txtCodEscola.Text = "1"
                    p.btnProximo.PerformClick()
                    p.txtCodAluno.Text = "1"
                    p.btnProximo.PerformClick()
                    p.btnProximo.PerformClick()
                    Assert.Equal(Color.Salmon, p.DataGridViewAlimentosRel.Rows(0).DefaultCellStyle.BackColor)
                    ' Each click on column 1 opens frmMedida for that row, one Passo per opening;
                    ' the first is left with Sair, so the row and its colour stay as they were.
                    Roteiro.Clica(p.DataGridViewAlimentosRel, 1, 0)
                    Assert.Equal(antes, Roteiro.Tabela(Registro))
                    Assert.Equal(Color.Salmon, p.DataGridViewAlimentosRel.Rows(0).DefaultCellStyle.BackColor)
                    Roteiro.Clica(p.DataGridViewAlimentosRel, 1, 0)
                    ' The second opening saves quantity 2 and unit 7, UNIDADE PEQUENA, which
                    ' completes the record, turns it green and lets Próximo reach tab 4.
                    Assert.Equal({"9|2|2|1|3|7|3"}, Roteiro.Tabela(Registro))
                    Assert.Equal(Color.LightGreen, p.DataGridViewAlimentosRel.Rows(0).DefaultCellStyle.BackColor)
                    p.btnProximo.PerformClick()
                    Assert.Equal(4, p.TabControl1.SelectedIndex)
                    p.btnSair.PerformClick()
                End Sub)
        r.Passo(Sub(f)
                    Dim m As frmMedida = CType(f, frmMedida)
                    Assert.Equal({"PÃO FRANCÊS", "9", "NA CASA", "CAFÉ DA MANHÃ", "ASSADO", ""}, {m.txtAlimento.Text, m.cmbHora.Text, m.cmbLocal.Text, m.cmbOcasiao.Text, m.cmbPreparacao.Text, m.cmbUnidade.Text})
                    ' The food has four additions: four lists open, the fifth closed.
                    Assert.Equal({True, True, True, True, False}, {m.cmbAdicao.Enabled, m.cmbAdicao2.Enabled, m.cmbAdicao3.Enabled, m.cmbAdicao4.Enabled, m.cmbAdicao5.Enabled})
                    ' A unit is chosen and then dropped by Sair, as the unchanged row after the
                    ' first click shows.
                    m.cmbUnidade.SelectedIndex = m.cmbUnidade.FindStringExact("UNIDADE MÉDIA")
                    m.btnSair.PerformClick()
                End Sub)
        r.Passo(Sub(f)
                    Dim m As frmMedida = CType(f, frmMedida)
                    m.cmbUnidade.SelectedIndex = m.cmbUnidade.FindStringExact("UNIDADE PEQUENA")
                    m.cmbAdicao.SelectedIndex = m.cmbAdicao.FindStringExact("MANTEIGA")
                    m.txtQuantidade.Text = "2"
                    m.btnSalvar.PerformClick()
                End Sub)
        r.Executar(AddressOf Main.main)
        Assert.Equal("Salvo com Sucesso!", r.Mensagens.First())
    End Sub

End Class
