Imports cBancoDados
''' <summary>
''' Changes one recorded food: the T_ALIMENTACAO row whose ID is in mFiltro.codAlimentacao, as
''' frmPrincipal's PreencheVariaveis left it in mFiltro before opening this form from a food grid.
''' </summary>
Public Class frmMedida

    ''' <summary>
    ''' Reused by every save; its SQL and parameters are cleared each time.
    ''' </summary>
    Private fQueryAltera As New TQuery

    ''' <summary>
    ''' Fills combo with a blank item (id 0) and the ID/NOME rows that nSQL finds for the food.
    ''' </summary>
    Private Sub PreencheCombo(ByVal combo As ComboBox, ByVal nSQL As String, ByVal atual As String)
        ' A new query for each combo. It adds only @ALIMENTO_ID, so each nSQL passed in has to use
        ' that parameter.
        Dim oQuery As New TQuery
        With oQuery
            .SQL_Add(nSQL)
            .Parameter_Add("@ALIMENTO_ID", mFiltro.NumeroAlimentoAtual)
            .Open()
            combo.Items.Clear()
            ' The blank item comes first, so index 0 means "none chosen" and is what Seleciona
            ' falls back to.
            combo.Items.Add(New cNumeroDescricao("0", ""))
            Do While Not .Eof And Not .IsEmpty
                combo.Items.Add(New cNumeroDescricao(.FieldByName("ID").AsString, .FieldByName("NOME").AsString))
                .Next()
            Loop
        End With
        Seleciona(combo, atual)
    End Sub

    ''' <summary>
    ''' Chooses the item whose numero is atual, or the first item when none is.
    ''' </summary>
    Private Sub Seleciona(ByVal combo As ComboBox, ByVal atual As String)
        ' Choosing index 0 first means an atual that matches nothing leaves the first item
        ' selected. For cmbHora that item is hour 1.
        combo.SelectedIndex = 0
        For Each item As cNumeroDescricao In combo.Items
            ' The numero is compared as text; for example, numero 3 gives "3".
            If CStr(item.numero) = atual Then
                combo.SelectedItem = item
                Exit For
            End If
        Next
    End Sub

    Private Function Numero(ByVal combo As ComboBox) As Object
        ' Returns the numero exactly as it was stored: text for the combos filled from the
        ' database ("0" for the blank item), and an Integer for hour, place and meal.
        Return CType(combo.SelectedItem, cNumeroDescricao).numero
    End Function

    Private Sub frmMedida_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            txtAlimento.Text = mFiltro.NomeAlimento
            txtQuantidade.Text = mFiltro.NumeroQuantidadeAtual

            PreencheCombo(cmbUnidade, " SELECT T.ID, T.NOME FROM T_ALIMENTO_TIPOUNIDADE ALITIP, T_TIPOUNIDADE T " & _
                          " WHERE T.ID = ALITIP.TIPO_UNIDADE_ID AND ALITIP.ALIMENTO_ID = @ALIMENTO_ID ORDER BY T.NOME ", mFiltro.NumeroAlimentoUnidade)
            PreencheCombo(cmbPreparacao, " SELECT PRE.ID, PRE.NOME FROM T_ALIMENTO_PREPARACAO ALIPRE, T_PREPARACAO PRE " & _
                          " WHERE PRE.ID = ALIPRE.PREPARACAO_ID AND ALIPRE.ALIMENTO_ID = @ALIMENTO_ID ", mFiltro.NumeroAlimentoPreparacao)

            ' As in frmPrincipal, only as many addition lists are open as the food has additions.
            Dim adicoes() As ComboBox = {cmbAdicao, cmbAdicao2, cmbAdicao3, cmbAdicao4, cmbAdicao5}
            Dim atuais() As String = {mFiltro.NumeroAlimentoAdicao, mFiltro.NumeroAlimentoAdicao2, mFiltro.NumeroAlimentoAdicao3, mFiltro.NumeroAlimentoAdicao4, mFiltro.NumeroAlimentoAdicao5}
            For i As Integer = 0 To 4
                PreencheCombo(adicoes(i), " SELECT DISTINCT AD.ID, AD.NOME FROM T_ALIMENTO_ADICAO ALIAD, T_ADICAO AD " & _
                              " WHERE AD.ID = ALIAD.ADICAO_ID AND ALIAD.ALIMENTO_ID = @ALIMENTO_ID ORDER BY AD.NOME ", atuais(i))
                ' The first list is always enabled. List i is enabled only when the food has more
                ' than i additions, that is, the item count minus the blank item. Example: a food
                ' with 2 additions gives 3 items, so lists 0 and 1 are enabled and lists 2 to 4
                ' are not.
                adicoes(i).Enabled = i = 0 Or i < adicoes(i).Items.Count - 1
            Next

            ' The same hours, places and meals, with the same codes, as frmPrincipal lists.
            For nHora As Integer = 1 To 24
                ' nHora 1 to 23 keep their values and 24 becomes 0, which is added last: the list
                ' runs 1, 2, …, 23, 0.
                cmbHora.Items.Add(New cNumeroDescricao(nHora Mod 24, CStr(nHora Mod 24)))
            Next
            Seleciona(cmbHora, mFiltro.Numerohora)
            cmbLocal.Items.AddRange({New cNumeroDescricao(1, "NA RUA"), New cNumeroDescricao(2, "NA CASA"), New cNumeroDescricao(3, "NA ESCOLA")})
            Seleciona(cmbLocal, mFiltro.NumeroAlimentoLocal)
            cmbOcasiao.Items.AddRange({New cNumeroDescricao(1, "CAFÉ DA MANHÃ"), New cNumeroDescricao(2, "ALMOÇO"), New cNumeroDescricao(3, "LANCHE"), _
                                       New cNumeroDescricao(4, "JANTAR"), New cNumeroDescricao(5, "CEIA"), New cNumeroDescricao(6, "OUTRA OCASIÃO")})
            Seleciona(cmbOcasiao, mFiltro.NumeroAlimentoOcasiao)
        Catch ex As Exception
            Msg.msgErro("Erro: frmMedida!")
        End Try
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        Try
            With fQueryAltera
                .SQL_Clear()
                .SQL_Add(" UPDATE T_ALIMENTACAO SET HORA = @HORA, QUANTIDADE = @QUANTIDADE, LOCAL_ID = @LOCAL_ID, OCASIAO_ID = @OCASIAO_ID, " & _
                         " PREPARACAO_ID = @PREPARACAO_ID, TIPO_UNIDADE_ID = @TIPO_UNIDADE_ID, ADICAO_ID = @ADICAO_ID, ADICAO_ID_2 = @ADICAO_ID_2, " & _
                         " ADICAO_ID_3 = @ADICAO_ID_3, ADICAO_ID_4 = @ADICAO_ID_4, ADICAO_ID_5 = @ADICAO_ID_5 WHERE ID = @ID ")
                .Parameters_Clear()
                .Parameter_Add("@HORA", Numero(cmbHora))
                ' The quantity is sent as the text typed in the box.
                .Parameter_Add("@QUANTIDADE", txtQuantidade.Text)
                .Parameter_Add("@LOCAL_ID", Numero(cmbLocal))
                .Parameter_Add("@OCASIAO_ID", Numero(cmbOcasiao))
                .Parameter_Add("@PREPARACAO_ID", Numero(cmbPreparacao))
                .Parameter_Add("@TIPO_UNIDADE_ID", Numero(cmbUnidade))
                .Parameter_Add("@ADICAO_ID", Numero(cmbAdicao))
                .Parameter_Add("@ADICAO_ID_2", Numero(cmbAdicao2))
                .Parameter_Add("@ADICAO_ID_3", Numero(cmbAdicao3))
                .Parameter_Add("@ADICAO_ID_4", Numero(cmbAdicao4))
                .Parameter_Add("@ADICAO_ID_5", Numero(cmbAdicao5))
                .Parameter_Add("@ID", mFiltro.codAlimentacao)
            End With
            ' The transaction starts only after the parameters are built. An error while building
            ' them reaches the Catch with no transaction open, where Rollback does nothing.
            TDatabase.StartTransaction()
            fQueryAltera.ExecSQL()
            TDatabase.Commit()
            Msg.msgInformation("Salvo com Sucesso!")
            ' The form closes only after a successful save; after an error it stays open.
            Me.Close()
        Catch ex As Exception
            TDatabase.Rollback()
            Msg.msgErro("Erro: Operação não realizada")
        End Try
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class
