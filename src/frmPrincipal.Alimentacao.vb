' Records, lists and deletes one interviewee's food entries in T_ALIMENTACAO, with warnings about
' how complete the listed day of eating is. DoInsertAlimento turns the form's combo boxes and
' radio buttons into SQL parameters on pQueryInsert. DoDeleteAlimentoAdicionado loads
' pQueryDelete, which the grid click handlers then run inside a transaction. Grid clicks share
' state through mFiltro: PreencheVariaveis copies the clicked row's stored values there before the
' modal frmMedida opens, and deletes read mFiltro.codAlimentacao. pintaGrid colours the
' related-foods grid by completeness and sets RecordatorioLiberado and RecordatorioAbandonado.
Partial Public Class frmPrincipal
    Inherits frmModeloForm

    ''' <summary>
    ''' Fills pQueryInsert with the INSERT text and one parameter for each listed column, in the
    ''' order of the VALUES list. Every value is taken from the current state of the form's controls
    ''' and mFiltro.
    ''' </summary>
    Public Sub DoInsertAlimento()
        Try


            Dim mFuncoes As New cBancoDados.TFuncoes
            With pQueryInsert
                ' With no chosen food, only the prompt to select one is shown and pQueryInsert is
                ' left untouched.
                If codAlimento <> "" Then

                    ' pQueryInsert is a shared field, so its SQL and parameters are cleared first;
                    ' otherwise an earlier statement or its parameters would be carried into this
                    ' one.
                    .SQL_Clear()
                    .SQL_Add(" INSERT INTO  T_ALIMENTACAO  (ID, ENTREVISTADO_ID, HORA, QUANTIDADE, DATA, LOCAL_ID, OCASIAO_ID, PREPARACAO_ID, TIPO_UNIDADE_ID, ALIMENTO_ID, ADICAO_ID, ADICAO_ID_2, ADICAO_ID_3, ADICAO_ID_4, ADICAO_ID_5,  UTILIZA_FREQUENTEMENTE, HABITO, UTILIZOU_1, UTILIZOU_2, UTILIZOU_3, UTILIZOU_4, UTILIZOU_5, UTILIZOU_6, UTILIZOU_7, UTILIZOU_8, FAZ_DIETA, DIETA_PARA_1, DIETA_PARA_2, DIETA_PARA_3,  DIETA_PARA_4, DIETA_PARA_5 , DIETA_PARA_6, DIA_RECORDADO, ATIPICO) VALUES (@ID, @ENTREVISTADO_ID, @HORA, @QUANTIDADE, @DATA, @LOCAL_ID, @OCASIAO_ID, @PREPARACAO_ID, @TIPO_UNIDADE_ID, @ALIMENTO_ID, @ADICAO_ID, @ADICAO_ID_2, @ADICAO_ID_3, @ADICAO_ID_4, @ADICAO_ID_5, @UTILIZA_FREQUENTEMENTE, @HABITO, @UTILIZOU_1, @UTILIZOU_2, @UTILIZOU_3, @UTILIZOU_4, @UTILIZOU_5, @UTILIZOU_6, @UTILIZOU_7, @UTILIZOU_8, @FAZ_DIETA, @DIETA_PARA_1, @DIETA_PARA_2, @DIETA_PARA_3,  @DIETA_PARA_4, @DIETA_PARA_5 , @DIETA_PARA_6, @DIA_RECORDADO, @ATIPICO)")
                    .Parameters_Clear()
                    .Parameter_Add("@ID", mFuncoes.GeraId("T_ALIMENTACAO", "ID", ""))
                    .Parameter_Add("@ENTREVISTADO_ID", mFiltro.NumeroAlunoAtual)
                    .Parameter_Add("@HORA", cmbHora.Text)
                    .Parameter_Add("@QUANTIDADE", txtQuantidade.Text)
                    ' Both date columns go through mDate.ddmmyyyy: DATA from the collection date
                    ' in mFiltro, and DIA_RECORDADO from DateTimePicker1 below.
                    .Parameter_Add("@DATA", mDate.ddmmyyyy(mFiltro.dataColeta))
                    ' Place and occasion are cast from SelectedItem without an emptiness check.
                    ' With nothing selected, .numero throws, and the Catch shows the error message
                    ' instead.
                    .Parameter_Add("@LOCAL_ID", CType(cmbLocal.SelectedItem, cNumeroDescricao).numero)
                    .Parameter_Add("@OCASIAO_ID", CType(cmbOcasiao.SelectedItem, cNumeroDescricao).numero)
                    ' Optional combos store 0 when their text is blank. That 0 then has no
                    ' matching row in the outer joins of preencherGridAlimentosRelacionados.
                    If cmbPreparacao.Text <> "" Then
                        .Parameter_Add("@PREPARACAO_ID", CType(cmbPreparacao.SelectedItem, cNumeroDescricao).numero)
                    Else
                        .Parameter_Add("@PREPARACAO_ID", 0)
                    End If
                    If cmbUnidade.Text <> "" Then
                        ' The unit combo holds cNumeroDescricao3 items, unlike the
                        ' cNumeroDescricao items of the other combos, so the cast type must match
                        ' what fills cmbUnidade.
                        .Parameter_Add("@TIPO_UNIDADE_ID", CType(cmbUnidade.SelectedItem, cNumeroDescricao3).numero)
                    Else
                        .Parameter_Add("@TIPO_UNIDADE_ID", 0)
                    End If
                    .Parameter_Add("@ALIMENTO_ID", codAlimento)


                    ' The five addition slots follow the same pattern, each independent: a filled
                    ' slot 3 with blank slots 1 and 2 stores 0, 0 and the chosen ID.
                    If cmbAdicao.Text <> "" Then
                        .Parameter_Add("@ADICAO_ID", CType(cmbAdicao.SelectedItem, cNumeroDescricao).numero)
                    Else
                        .Parameter_Add("@ADICAO_ID", 0)
                    End If

                    If cmbAdicao2.Text <> "" Then
                        .Parameter_Add("@ADICAO_ID_2", CType(cmbAdicao2.SelectedItem, cNumeroDescricao).numero)
                    Else
                        .Parameter_Add("@ADICAO_ID_2", 0)
                    End If

                    If cmbAdicao3.Text <> "" Then
                        .Parameter_Add("@ADICAO_ID_3", CType(cmbAdicao3.SelectedItem, cNumeroDescricao).numero)
                    Else
                        .Parameter_Add("@ADICAO_ID_3", 0)
                    End If

                    If cmbAdicao4.Text <> "" Then
                        .Parameter_Add("@ADICAO_ID_4", CType(cmbAdicao4.SelectedItem, cNumeroDescricao).numero)
                    Else
                        .Parameter_Add("@ADICAO_ID_4", 0)
                    End If

                    If cmbAdicao5.Text <> "" Then
                        .Parameter_Add("@ADICAO_ID_5", CType(cmbAdicao5.SelectedItem, cNumeroDescricao).numero)
                    Else
                        .Parameter_Add("@ADICAO_ID_5", 0)
                    End If

                    ' Four-way choice: rb0 gives 1, rb1 gives 2, rb2 gives 3, and any other state,
                    ' including no button checked, gives 4.
                    If rb0.Checked Then
                        .Parameter_Add("@UTILIZA_FREQUENTEMENTE", 1)
                    ElseIf rb1.Checked Then
                        .Parameter_Add("@UTILIZA_FREQUENTEMENTE", 2)
                    ElseIf rb2.Checked Then
                        .Parameter_Add("@UTILIZA_FREQUENTEMENTE", 3)
                    Else
                        .Parameter_Add("@UTILIZA_FREQUENTEMENTE", 4)
                    End If

                    ' Yes/no answers use 1 for the checked button and 2 otherwise, so an
                    ' unanswered question is stored the same as the second option.
                    If rb0_2.Checked Then
                        .Parameter_Add("@HABITO", 1)
                    Else
                        .Parameter_Add("@HABITO", 2)
                    End If

                    ' The eight UTILIZOU flags are each coded 1 or 2 on their own button; several
                    ' can be 1 at once.
                    If rb0_3_G1.Checked Then
                        .Parameter_Add("@UTILIZOU_1", 1)
                    Else
                        .Parameter_Add("@UTILIZOU_1", 2)
                    End If

                    If rb0_3_G2.Checked Then
                        .Parameter_Add("@UTILIZOU_2", 1)
                    Else
                        .Parameter_Add("@UTILIZOU_2", 2)
                    End If

                    If rb0_3_G3.Checked Then
                        .Parameter_Add("@UTILIZOU_3", 1)
                    Else
                        .Parameter_Add("@UTILIZOU_3", 2)
                    End If

                    If rb0_3_G4.Checked Then
                        .Parameter_Add("@UTILIZOU_4", 1)
                    Else
                        .Parameter_Add("@UTILIZOU_4", 2)
                    End If

                    If rb0_3_G5.Checked Then
                        .Parameter_Add("@UTILIZOU_5", 1)
                    Else
                        .Parameter_Add("@UTILIZOU_5", 2)
                    End If

                    If rb0_3_G6.Checked Then
                        .Parameter_Add("@UTILIZOU_6", 1)
                    Else
                        .Parameter_Add("@UTILIZOU_6", 2)
                    End If

                    If rb0_3_G7.Checked Then
                        .Parameter_Add("@UTILIZOU_7", 1)
                    Else
                        .Parameter_Add("@UTILIZOU_7", 2)
                    End If

                    If rb0_3_G8.Checked Then
                        .Parameter_Add("@UTILIZOU_8", 1)
                    Else
                        .Parameter_Add("@UTILIZOU_8", 2)
                    End If

                    ' FAZ_DIETA and the six DIETA_PARA flags are written whatever their state,
                    ' even when FAZ_DIETA is 2.
                    If rb0_4.Checked Then
                        .Parameter_Add("@FAZ_DIETA", 1)
                    Else
                        .Parameter_Add("@FAZ_DIETA", 2)
                    End If

                    If rb0_5_G1.Checked Then
                        .Parameter_Add("@DIETA_PARA_1", 1)
                    Else
                        .Parameter_Add("@DIETA_PARA_1", 2)
                    End If

                    If rb0_5_G2.Checked Then
                        .Parameter_Add("@DIETA_PARA_2", 1)
                    Else
                        .Parameter_Add("@DIETA_PARA_2", 2)
                    End If

                    If rb0_5_G3.Checked Then
                        .Parameter_Add("@DIETA_PARA_3", 1)
                    Else
                        .Parameter_Add("@DIETA_PARA_3", 2)
                    End If

                    If rb0_5_G4.Checked Then
                        .Parameter_Add("@DIETA_PARA_4", 1)
                    Else
                        .Parameter_Add("@DIETA_PARA_4", 2)
                    End If

                    If rb0_5_G5.Checked Then
                        .Parameter_Add("@DIETA_PARA_5", 1)
                    Else
                        .Parameter_Add("@DIETA_PARA_5", 2)
                    End If

                    If rb0_5_G6.Checked Then
                        .Parameter_Add("@DIETA_PARA_6", 1)
                    Else
                        .Parameter_Add("@DIETA_PARA_6", 2)
                    End If


                    ' DIA_RECORDADO uses the picker's value, which is independent of
                    ' mFiltro.dataColeta used for DATA.
                    .Parameter_Add("@DIA_RECORDADO", mDate.ddmmyyyy(DateTimePicker1.Value))

                    ' ATIPICO is 1 only when rbSimRecordatorio is checked, else 2.
                    If rbSimRecordatorio.Checked Then
                        .Parameter_Add("@ATIPICO", 1)
                    Else
                        .Parameter_Add("@ATIPICO", 2)

                    End If
                    Msg.msgInformation("Salvo com Sucesso!")
                Else
                    Msg.msgInformation("Selecione o alimento")
                End If
            End With
        Catch ex As Exception
            ' Parameters added before the failure stay on pQueryInsert until the next call clears
            ' them.
            Msg.msgErro("Erro: DoInsertAlimento!")
        End Try

    End Sub

    ''' <summary>
    ''' Prepares the delete of the T_ALIMENTACAO row whose ID is in mFiltro.codAlimentacao. The caller executes
    ''' the query inside its own transaction.
    ''' </summary>
    Public Sub DoDeleteAlimentoAdicionado()
        Try
            With pQueryDelete
                .SQL_Clear()
                .SQL_Add(" DELETE FROM T_ALIMENTACAO WHERE ID = @ID ")
                .Parameters_Clear()
                .Parameter_Add("@ID", mFiltro.codAlimentacao)
            End With
        Catch ex As Exception
            Msg.msgErro("Erro: Delete!")
        End Try
    End Sub


    ''' <summary>
    ''' Column 1 opens the selected entry for editing and column 0 deletes it; any other column does
    ''' nothing apart from the empty-grid check at the end.
    ''' </summary>
    Private Sub DataGridViewAlimentosAdicionados_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewAlimentosAdicionados.CellClick

        ' Header clicks arrive with RowIndex -1 and are ignored by both branches.
        If e.RowIndex > -1 And e.ColumnIndex = 1 Then
            If DataGridViewAlimentosAdicionados.CurrentRow.Index > -1 Then
                ' Column 2 holds the T_ALIMENTACAO ID. PreencheVariaveis copies that row's values
                ' into mFiltro so frmMedida opens with them.
                PreencheVariaveis(DataGridViewAlimentosAdicionados.CurrentRow.Cells(2).Value)
                Try
                    mFiltro.NomeAlimento = DataGridViewAlimentosAdicionados.CurrentRow.Cells(3).Value
                    Forms.AbreFormModal("frmMedida")
                    ' The clicked index is kept because refilling the grid resets the selection.
                    ' If the grid now has fewer rows, LocalizarNaGrid swallows the out-of-range
                    ' error.
                    Linha = e.RowIndex
                    PreencheGridAlimentosAdicionados()
                    LocalizarNaGrid(DataGridViewAlimentosAdicionados, Linha)
                Catch ex As Exception
                End Try
            End If
        ElseIf e.RowIndex > -1 And e.ColumnIndex = 0 Then
            If DataGridViewAlimentosAdicionados.CurrentRow.Index > -1 Then
                ' mFiltro.codAlimentacao now holds the T_ALIMENTACAO row ID from column 2; the chosen
                ' food in codAlimento stays as it was.
                mFiltro.codAlimentacao = DataGridViewAlimentosAdicionados.CurrentRow.Cells(2).Value
            End If

            Try
                ' The query is built before the transaction starts. A failure in ExecSQL or Commit
                ' rolls back and no refresh or success message follows.
                If Msg.msgConfirma("Deseja deletar esse Alimento?", True) Then
                    DoDeleteAlimentoAdicionado()
                    cBancoDados.TDatabase.StartTransaction()
                    pQueryDelete.ExecSQL()
                    cBancoDados.TDatabase.Commit()
                    PreencheGridAlimentosAdicionados()
                    Msg.msgInformation("Excluído com Sucesso!")
                End If
            Catch ex As Exception
                cBancoDados.TDatabase.Rollback()
                Msg.msgErro("Erro: Operação não realizada")
            End Try

        End If

        ' Runs after either branch, so deleting the last entry leaves RecordatorioAbandonado set
        ' to True.
        If DataGridViewAlimentosAdicionados.RowCount = 0 Then
            RecordatorioAbandonado = True
        End If

    End Sub

    ''' <summary>
    ''' Same edit and delete flow as the added-foods grid, but refreshing through
    ''' preencherGridAlimentosRelacionados and pintaGrid. The outer Try discards any error the inner
    ''' ones let through.
    ''' </summary>
    Private Sub DataGridViewAlimentosRel_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewAlimentosRel.CellClick
        Try
            If e.RowIndex > -1 And e.ColumnIndex = 1 Then
                If DataGridViewAlimentosRel.CurrentRow.Index > -1 Then
                    PreencheVariaveis(DataGridViewAlimentosRel.CurrentRow.Cells(2).Value)
                    Try
                        mFiltro.NomeAlimento = DataGridViewAlimentosRel.CurrentRow.Cells(3).Value
                        Forms.AbreFormModal("frmMedida")
                        Linha = e.RowIndex
                        ' pintaGrid also reselects the row whose food name matches
                        ' mFiltro.NomeAlimento, so the edited food is shown again even if sorting
                        ' by hour moved it.
                        preencherGridAlimentosRelacionados()
                        pintaGrid()
                    Catch ex As Exception
                    End Try
                End If
            ElseIf e.RowIndex > -1 And e.ColumnIndex = 0 Then
                If DataGridViewAlimentosRel.CurrentRow.Index > -1 Then
                    mFiltro.codAlimentacao = DataGridViewAlimentosRel.CurrentRow.Cells(2).Value
                End If

                Try
                    If Msg.msgConfirma("Deseja deletar esse Alimento?", True) Then
                        ' Reloading the grid after the commit also runs pintaGrid, so its warnings
                        ' can pop up right after a deletion.
                        DoDeleteAlimentoAdicionado()
                        cBancoDados.TDatabase.StartTransaction()
                        pQueryDelete.ExecSQL()
                        cBancoDados.TDatabase.Commit()
                        preencherGridAlimentosRelacionados()
                        pintaGrid()
                        Msg.msgInformation("Excluído com Sucesso!")
                    End If
                Catch ex As Exception
                    cBancoDados.TDatabase.Rollback()
                    Msg.msgErro("Erro: Operação não realizada")
                End Try

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loads one T_ALIMENTACAO row by ID into the mFiltro fields that frmMedida and the edit flow
    ''' read.
    ''' </summary>
    Private Sub PreencheVariaveis(ByVal IDAlimentacao As Integer)
        Try
            Dim lQuery As New cBancoDados.TQuery

            With lQuery
                .SQL_Clear()

                .SQL_Add(" SELECT ID, ENTREVISTADO_ID, HORA, QUANTIDADE, DATA, LOCAL_ID, PREPARACAO_ID, TIPO_UNIDADE_ID, ALIMENTO_ID, ADICAO_ID, ADICAO_ID_2 , ADICAO_ID_3 , ADICAO_ID_4, ADICAO_ID_5, OCASIAO_ID FROM T_ALIMENTACAO ")

                .SQL_Add(" WHERE ID = ")
                ' IDAlimentacao is an Integer, so the appended text is always a number.
                .SQL_Add(IDAlimentacao)

                ' Set before the query opens, so the ID is recorded even if no row matches or the
                ' query fails.
                mFiltro.codAlimentacao = IDAlimentacao

                .Open()
                If Not .Eof Then

                    mFiltro.NumeroAlimentoAtual = .FieldByName("ALIMENTO_ID").AsString
                    mFiltro.NumeroAlimentoUnidade = .FieldByName("TIPO_UNIDADE_ID").AsString
                    mFiltro.NumeroAlimentoPreparacao = .FieldByName("PREPARACAO_ID").AsString
                    mFiltro.NumeroAlimentoLocal = .FieldByName("LOCAL_ID").AsString
                    mFiltro.NumeroQuantidadeAtual = .FieldByName("QUANTIDADE").AsString
                    mFiltro.Numerohora = .FieldByName("HORA").AsString

                    ' Occasion and additions are copied only when non-empty, so a NULL column
                    ' leaves whatever value mFiltro already held from an earlier entry.
                    If .FieldByName("OCASIAO_ID").AsString <> "" Then
                        mFiltro.NumeroAlimentoOcasiao = .FieldByName("OCASIAO_ID").AsString
                    End If

                    If .FieldByName("ADICAO_ID").AsString <> "" Then
                        mFiltro.NumeroAlimentoAdicao = .FieldByName("ADICAO_ID").AsString
                    End If

                    If .FieldByName("ADICAO_ID_2").AsString <> "" Then
                        mFiltro.NumeroAlimentoAdicao2 = .FieldByName("ADICAO_ID_2").AsString
                    End If

                    If .FieldByName("ADICAO_ID_3").AsString <> "" Then
                        mFiltro.NumeroAlimentoAdicao3 = .FieldByName("ADICAO_ID_3").AsString
                    End If

                    If .FieldByName("ADICAO_ID_4").AsString <> "" Then
                        mFiltro.NumeroAlimentoAdicao4 = .FieldByName("ADICAO_ID_4").AsString
                    End If

                    If .FieldByName("ADICAO_ID_5").AsString <> "" Then
                        mFiltro.NumeroAlimentoAdicao5 = .FieldByName("ADICAO_ID_5").AsString
                    End If

                End If
            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Lists every food entry of the current student, joined to food, preparation and unit names,
    ''' sorted by HORA. It also shows the student number and name in the header boxes.
    ''' </summary>
    Private Sub preencherGridAlimentosRelacionados()
        Try
            txtcodAluno2.Text = mFiltro.NumeroAlunoAtual
            txtNomeAluno.Text = cmbAluno.Text

            ' The outer joins keep an entry whose preparation or unit ID has no matching row, such as
            ' one stored with 0; its name is then NULL. LOCAL is NULL for codes other than 1 to 3.
            ' Doubling quotes keeps the student number inside its string literal.
            Dim SQL As String = " SELECT A.ID, AL.NOME ALIMENTO, P.NOME PREPARACAO, A.HORA, CASE A.LOCAL_ID WHEN 1 THEN 'NA RUA' WHEN 2 THEN  'EM CASA' WHEN 3 THEN  'NA ESCOLA' END AS LOCAL, TU.NOME AS UNIDADE, A.QUANTIDADE AS QUANTIDADE FROM T_ALIMENTACAO A LEFT JOIN T_PREPARACAO P ON P.ID = A.PREPARACAO_ID LEFT JOIN T_TIPOUNIDADE TU ON TU.ID = A.TIPO_UNIDADE_ID, T_ALIMENTO AL  WHERE AL.ID = A.ALIMENTO_ID AND ENTREVISTADO_ID = '" & Replace(mFiltro.NumeroAlunoAtual, "'", "''") & "'"

            SQL &= " ORDER BY A.HORA "

            ' Replacing DataSource rebuilds the grid rows, which drops the row colours and
            ' selection; callers run pintaGrid afterwards.
            DataGridViewAlimentosRel.DataSource = cBancoDados.ExecutaSQLRetornaDSstr(SQL).Tables(0)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Selects row nLinha and scrolls it to the top; -1 is skipped and an index past the last row
    ''' throws inside the Try and is ignored.
    ''' </summary>
    Private Sub LocalizarNaGrid(ByRef nDataGridView As DataGridView, ByVal nLinha As Integer)
        Try
            If nLinha > -1 Then
                nDataGridView.Rows(nLinha).Selected = True
                nDataGridView.FirstDisplayedScrollingRowIndex = nLinha
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnEntrevistador_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEntrevistador.Click
        Forms.AbreFormModal("frmCadastroEntrevistado")
    End Sub

    ''' <summary>
    ''' Checks the related-foods grid row by row. A row turns LightGreen when columns 2 to 7 all
    ''' have text, and Salmon otherwise. Hours are tracked to spot gaps larger than 3 hours.
    ''' </summary>
    Private Sub pintaGrid()
        Try
            Dim i As Integer
            Dim ultimaHora As Integer
            ultimaHora = 25
            ' Both flags start True and any incomplete row clears both, so they stay True only if
            ' every row is complete, or if the grid is empty.
            RecordatorioLiberado = True
            RecordatorioAbandonado = True
            Dim intervaloMaior As Boolean

            intervaloMaior = False

            ' Each row whose food name matches mFiltro.NomeAlimento is selected and scrolled to;
            ' with duplicates, the last match ends up at the top.
            For i = 0 To DataGridViewAlimentosRel.RowCount - 1
                If mFiltro.NomeAlimento = DataGridViewAlimentosRel.Item(3, i).Value Then
                    LocalizarNaGrid(DataGridViewAlimentosRel, i)
                End If

                If i > -1 Then
                    DataGridViewAlimentosRel.Rows(i).DefaultCellStyle.BackColor = Color.Salmon

                    ' FormattedValue turns NULL cells from the outer joins into empty text, so a
                    ' missing preparation or unit makes the row incomplete.
                    If Trim(DataGridViewAlimentosRel.Item(2, i).FormattedValue) <> "" And Trim(DataGridViewAlimentosRel.Item(3, i).FormattedValue) <> "" And Trim(DataGridViewAlimentosRel.Item(4, i).FormattedValue) <> "" And Trim(DataGridViewAlimentosRel.Item(5, i).FormattedValue) <> "" And Trim(DataGridViewAlimentosRel.Item(6, i).FormattedValue) <> "" And Trim(DataGridViewAlimentosRel.Item(7, i).FormattedValue) <> "" Then
                        DataGridViewAlimentosRel.Rows(i).DefaultCellStyle.BackColor = Color.LightGreen
                    Else
                        RecordatorioLiberado = False
                        RecordatorioAbandonado = False
                    End If

                    ' Column 5 is read as an hour of the day. An empty or "0" hour is skipped. A
                    ' NULL cell is read as empty through its formatted value.
                    If Trim(DataGridViewAlimentosRel.Item(5, i).FormattedValue) <> "" And Trim(DataGridViewAlimentosRel.Item(5, i).FormattedValue) <> "0" Then
                        ' 25 marks that no hour has been read yet, since no hour of the day
                        ' reaches it; the first valid hour simply becomes the reference.
                        If ultimaHora = 25 Then
                            ultimaHora = CInt(DataGridViewAlimentosRel.Item(5, i).Value)
                        Else
                            ' An hour earlier than the latest one kept is only checked for a gap
                            ' and does not replace it. For 8, 12, 10: 12-8=4 flags a gap, then
                            ' 12-10=2 does not, and ultimaHora stays 12.
                            If ultimaHora > CInt(DataGridViewAlimentosRel.Item(5, i).Value) Then
                                If ultimaHora - CInt(DataGridViewAlimentosRel.Item(5, i).Value) > 3 Then
                                    intervaloMaior = True
                                End If
                            Else
                                If CInt(DataGridViewAlimentosRel.Item(5, i).Value) - ultimaHora > 3 Then
                                    intervaloMaior = True
                                End If
                                ultimaHora = CInt(DataGridViewAlimentosRel.Item(5, i).Value)
                            End If
                        End If

                    End If
                End If
            Next

            ' Warnings appear only for a complete grid: under 6 rows adds the few-foods notice,
            ' for example 5 complete rows.
            If DataGridViewAlimentosRel.RowCount < 6 And RecordatorioLiberado = True Then
                Msg.msgInformation("Atenção! Este recordatório contém poucos alimentos. Confirme com o adolescente se mais algum alimento foi ingerido.")
            End If

            ' With every row complete, the reminder about forgotten foods always shows, followed
            ' by the gap notice when intervaloMaior was set.
            If RecordatorioLiberado = True Then
                Msg.msgInformation("Perguntar ao adolescente se consumiu algum alimento que não tenha sido relatado, como: balas, chicletes, biscoitos, bebidas, doces, manteiga/margarina, entre outros.")
                If intervaloMaior = True Then
                    Msg.msgInformation("Atenção! Intervalo maior que 3 horas sem consumir qualquer alimento! Confirmar se o adolescente realmente não ingeriu algum alimento.")
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Pressing Enter moves to the next control as Tab would; marking the key handled stops the
    ''' Enter character from also reaching the focused control.
    ''' </summary>
    Private Sub frmPrincipal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Shows btnExcluirAlimentonovo only when T_ALIMENTO has a row with this ID and CODALIMENTO =
    ''' 1.
    ''' </summary>
    Private Sub VerificaNovoAlimento(ByVal nID As Integer)
        Dim lQuery As New cBancoDados.TQuery
        Try
            With lQuery
                .SQL_Clear()
                .SQL_Add(" SELECT ID, NOME FROM T_ALIMENTO WHERE CODALIMENTO = 1 ")
                .SQL_Add(" AND ID = ")
                .SQL_Add(nID)
                .Open()
                ' Hidden after Open succeeds, so if the query throws, the button keeps its earlier
                ' visibility.
                btnExcluirAlimentonovo.Visible = False
                If Not lQuery.IsEmpty Then
                    btnExcluirAlimentonovo.Visible = True
                End If
            End With
        Catch ex As Exception
            Msg.msgErro("Erro: PreenchePreparacao!")

        End Try
    End Sub

    ''' <summary>
    ''' After confirmation, calls DoDeleteAlimentoInserido, then hides the button, clears
    ''' txtAlimentacao and reloads the added-foods grid.
    ''' </summary>
    Private Sub btnExcluirAlimentonovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluirAlimentonovo.Click
        Try
            If Msg.msgConfirma("Deseja excluir esse?", True) Then
                DoDeleteAlimentoInserido()
                btnExcluirAlimentonovo.Visible = False
                txtAlimentacao.Text = ""
                ' If anything earlier throws, the rest of the reset is skipped and the error is
                ' discarded without a message.
                PreencheGridAlimentosAdicionados()
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
