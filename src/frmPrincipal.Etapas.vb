' Runs a six-tab interview wizard (indexes 0 to 5) and loads each tab's data when it is entered.
' btnProximo and btnAnterior move TabControl1 one step, then may force it back when a guard fails:
' no pupil chosen, permitirPassartab returning False, RecordatorioLiberado still False, or foods
' added while RecordatorioAbandonado is False. Each forced change raises
' TabControl1_SelectedIndexChanged again, so a tab's loading code can run even when the move is
' then undone. The food tab searches T_ALIMENTO as the user types, and btnSalvaAlimento inserts
' the chosen food inside a transaction and reloads the grid of added foods. The methods share
' state through mFiltro.NumeroAlunoAtual, codAlimento and the two Recordatorio flags;
' AbrirUtilizaFrequente separately copies one interviewee's stored answers into paired radio
' buttons.
Imports System.IO.StringReader

Partial Public Class frmPrincipal
    Inherits frmModeloForm

    Private Sub AbrirUtilizaFrequente()
        Try
            ' Every button is cleared first, so an interviewee with no row, no key, or an unknown
            ' code ends with nothing checked rather than keeping the previous pupil's answers.
            rb0.Checked = False
            rb1.Checked = False
            rb2.Checked = False
            rb3.Checked = False
            rb1_2.Checked = False
            rb0_2.Checked = False
            rb1_3_G1.Checked = False
            rb0_3_G1.Checked = False
            rb1_3_G2.Checked = False
            rb0_3_G2.Checked = False
            rb1_3_G3.Checked = False
            rb0_3_G3.Checked = False
            rb1_3_G4.Checked = False
            rb0_3_G4.Checked = False
            rb1_3_G5.Checked = False
            rb0_3_G5.Checked = False
            rb1_3_G6.Checked = False
            rb0_3_G6.Checked = False
            rb1_3_G7.Checked = False
            rb0_3_G7.Checked = False
            rb1_3_G8.Checked = False
            rb0_3_G8.Checked = False

            rb1_4.Checked = False
            rb0_4.Checked = False

            rb1_5_G1.Checked = False
            rb0_5_G1.Checked = False
            rb1_5_G2.Checked = False
            rb0_5_G2.Checked = False
            rb1_5_G3.Checked = False
            rb0_5_G3.Checked = False
            rb1_5_G4.Checked = False
            rb0_5_G4.Checked = False
            rb1_5_G5.Checked = False
            rb0_5_G5.Checked = False
            rb1_5_G6.Checked = False
            rb0_5_G6.Checked = False

            ' With no current interviewee the query is skipped and all the buttons stay cleared.
            If mFiltro.NumeroAlunoAtual <> "" Then
                Dim queryUtilizaFrequente As New cBancoDados.TQuery
                queryUtilizaFrequente.SQL_Clear()
                ' Only the first returned row is read; none of the blocks below move the cursor.
                queryUtilizaFrequente.SQL_Add(" SELECT UTILIZA_FREQUENTEMENTE, UTILIZA, HABITO, UTILIZOU_1, UTILIZOU_2, UTILIZOU_3, UTILIZOU_4, UTILIZOU_5, UTILIZOU_6, UTILIZOU_7, UTILIZOU_8, FAZ_DIETA, DIETA_PARA_1, DIETA_PARA_2, DIETA_PARA_3, DIETA_PARA_4, DIETA_PARA_5, DIETA_PARA_6 FROM T_ALIMENTACAO WHERE ENTREVISTADO_ID = ")
                queryUtilizaFrequente.SQL_Add(mFiltro.NumeroAlunoAtual)
                queryUtilizaFrequente.Open()

                ' Codes 1 to 4 map in order to rb0 to rb3, so "3" checks rb2; any other value
                ' leaves all four unchecked.
                If queryUtilizaFrequente.IsEmpty = False Then
                    If queryUtilizaFrequente.FieldByName("UTILIZA_FREQUENTEMENTE").AsString = "1" Then
                        rb0.Checked = True
                    ElseIf queryUtilizaFrequente.FieldByName("UTILIZA_FREQUENTEMENTE").AsString = "2" Then
                        rb1.Checked = True
                    ElseIf queryUtilizaFrequente.FieldByName("UTILIZA_FREQUENTEMENTE").AsString = "3" Then
                        rb2.Checked = True
                    ElseIf queryUtilizaFrequente.FieldByName("UTILIZA_FREQUENTEMENTE").AsString = "4" Then
                        rb3.Checked = True
                    End If
                End If


                If queryUtilizaFrequente.IsEmpty = False Then
                    ' In this pair and in every pair below, code "1" checks the rb0_ button and
                    ' code "2" checks the rb1_ button, so the digit in a button's name is one less
                    ' than the stored code.
                    If queryUtilizaFrequente.FieldByName("HABITO").AsString = "1" Then
                        rb0_2.Checked = True
                    ElseIf queryUtilizaFrequente.FieldByName("HABITO").AsString = "2" Then
                        rb1_2.Checked = True
                    End If
                End If

                If queryUtilizaFrequente.IsEmpty = False Then
                    ' The UTILIZOU_1 to UTILIZOU_8 columns feed the groups G1 to G8 of the third
                    ' question, one pair of buttons per column.
                    If queryUtilizaFrequente.FieldByName("UTILIZOU_1").AsString = "1" Then
                        rb0_3_G1.Checked = True
                    ElseIf queryUtilizaFrequente.FieldByName("UTILIZOU_1").AsString = "2" Then
                        rb1_3_G1.Checked = True
                    End If
                End If

                If queryUtilizaFrequente.IsEmpty = False Then
                    If queryUtilizaFrequente.FieldByName("UTILIZOU_2").AsString = "1" Then
                        rb0_3_G2.Checked = True
                    ElseIf queryUtilizaFrequente.FieldByName("UTILIZOU_2").AsString = "2" Then
                        rb1_3_G2.Checked = True
                    End If
                End If

                If queryUtilizaFrequente.IsEmpty = False Then
                    If queryUtilizaFrequente.FieldByName("UTILIZOU_3").AsString = "1" Then
                        rb0_3_G3.Checked = True
                    ElseIf queryUtilizaFrequente.FieldByName("UTILIZOU_3").AsString = "2" Then
                        rb1_3_G3.Checked = True
                    End If
                End If

                If queryUtilizaFrequente.IsEmpty = False Then
                    If queryUtilizaFrequente.FieldByName("UTILIZOU_4").AsString = "1" Then
                        rb0_3_G4.Checked = True
                    ElseIf queryUtilizaFrequente.FieldByName("UTILIZOU_4").AsString = "2" Then
                        rb1_3_G4.Checked = True
                    End If
                End If

                If queryUtilizaFrequente.IsEmpty = False Then
                    If queryUtilizaFrequente.FieldByName("UTILIZOU_5").AsString = "1" Then
                        rb0_3_G5.Checked = True
                    ElseIf queryUtilizaFrequente.FieldByName("UTILIZOU_5").AsString = "2" Then
                        rb1_3_G5.Checked = True
                    End If
                End If

                If queryUtilizaFrequente.IsEmpty = False Then
                    If queryUtilizaFrequente.FieldByName("UTILIZOU_6").AsString = "1" Then
                        rb0_3_G6.Checked = True
                    ElseIf queryUtilizaFrequente.FieldByName("UTILIZOU_6").AsString = "2" Then
                        rb1_3_G6.Checked = True
                    End If
                End If

                If queryUtilizaFrequente.IsEmpty = False Then
                    If queryUtilizaFrequente.FieldByName("UTILIZOU_7").AsString = "1" Then
                        rb0_3_G7.Checked = True
                    ElseIf queryUtilizaFrequente.FieldByName("UTILIZOU_7").AsString = "2" Then
                        rb1_3_G7.Checked = True
                    End If
                End If

                If queryUtilizaFrequente.IsEmpty = False Then
                    If queryUtilizaFrequente.FieldByName("UTILIZOU_8").AsString = "1" Then
                        rb0_3_G8.Checked = True
                    ElseIf queryUtilizaFrequente.FieldByName("UTILIZOU_8").AsString = "2" Then
                        rb1_3_G8.Checked = True
                    End If
                End If
                If queryUtilizaFrequente.IsEmpty = False Then
                    ' FAZ_DIETA has a single pair; the DIETA_PARA_1 to DIETA_PARA_6 columns that
                    ' follow feed groups G1 to G6 of the fifth question.
                    If queryUtilizaFrequente.FieldByName("FAZ_DIETA").AsString = "1" Then
                        rb0_4.Checked = True
                    ElseIf queryUtilizaFrequente.FieldByName("FAZ_DIETA").AsString = "2" Then
                        rb1_4.Checked = True
                    End If
                End If


                If queryUtilizaFrequente.IsEmpty = False Then
                    If queryUtilizaFrequente.FieldByName("DIETA_PARA_1").AsString = "1" Then
                        rb0_5_G1.Checked = True
                    ElseIf queryUtilizaFrequente.FieldByName("DIETA_PARA_1").AsString = "2" Then
                        rb1_5_G1.Checked = True
                    End If
                End If

                If queryUtilizaFrequente.IsEmpty = False Then
                    If queryUtilizaFrequente.FieldByName("DIETA_PARA_2").AsString = "1" Then
                        rb0_5_G2.Checked = True
                    ElseIf queryUtilizaFrequente.FieldByName("DIETA_PARA_2").AsString = "2" Then
                        rb1_5_G2.Checked = True
                    End If
                End If

                If queryUtilizaFrequente.IsEmpty = False Then
                    If queryUtilizaFrequente.FieldByName("DIETA_PARA_3").AsString = "1" Then
                        rb0_5_G3.Checked = True
                    ElseIf queryUtilizaFrequente.FieldByName("DIETA_PARA_3").AsString = "2" Then
                        rb1_5_G3.Checked = True
                    End If
                End If

                If queryUtilizaFrequente.IsEmpty = False Then
                    If queryUtilizaFrequente.FieldByName("DIETA_PARA_4").AsString = "1" Then
                        rb0_5_G4.Checked = True
                    ElseIf queryUtilizaFrequente.FieldByName("DIETA_PARA_4").AsString = "2" Then
                        rb1_5_G4.Checked = True
                    End If
                End If

                If queryUtilizaFrequente.IsEmpty = False Then
                    If queryUtilizaFrequente.FieldByName("DIETA_PARA_5").AsString = "1" Then
                        rb0_5_G5.Checked = True
                    ElseIf queryUtilizaFrequente.FieldByName("DIETA_PARA_5").AsString = "2" Then
                        rb1_5_G5.Checked = True
                    End If
                End If

                If queryUtilizaFrequente.IsEmpty = False Then
                    If queryUtilizaFrequente.FieldByName("DIETA_PARA_6").AsString = "1" Then
                        rb0_5_G6.Checked = True
                    ElseIf queryUtilizaFrequente.FieldByName("DIETA_PARA_6").AsString = "2" Then
                        rb1_5_G6.Checked = True
                    End If
                End If
                queryUtilizaFrequente = Nothing


            End If
        Catch ex As Exception
            ' Any failure shows only this message; buttons that were already cleared or checked
            ' stay as they are.
            Main.Msg.msgErro("Erro: AbrirUtilizaFrequente!")
        End Try
    End Sub

    ''' <summary>
    ''' Scans the pupil combo for an item whose numero equals the typed code, selects the first
    ''' match and stops; every non-matching item before it resets the selection to -1. Example:
    ''' typing "12" with items numbered "5" and "12" sets the index to -1 and then to 1. With no
    ''' match the combo ends unselected, so a stale pupil never stays selected.
    ''' </summary>
    Private Sub txtCodAluno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodAluno.TextChanged
        Try
            Dim A As Integer
            For A = 0 To cmbAluno.Items.Count - 1
                If (txtCodAluno.Text = CType(cmbAluno.Items(A), cNumeroDescricao3).numero) Then
                    cmbAluno.SelectedIndex = A
                    Exit Sub
                Else
                    cmbAluno.SelectedIndex = -1
                End If
            Next
        Catch
            Main.Msg.msgErro("Erro: txtCodAluno!")
        End Try
    End Sub

    Private Sub Button6_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button6.MouseMove
        Button6.Visible = True
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Moves one tab back, never below tab 0.
    ''' </summary>
    Private Sub btnAnterior_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnterior.Click
        Try
            If TabControl1.SelectedIndex > 0 Then
                TabControl1.SelectedIndex = TabControl1.SelectedIndex - 1
            End If
            ' Going back to the pupil tab is refused once foods have been saved and the recall is
            ' not marked abandoned; the user is put back on tab 2 and must delete the incomplete
            ' foods first.
            If TabControl1.SelectedIndex = 1 Then
                If RecordatorioAbandonado = False And DataGridViewAlimentosAdicionados.RowCount > 0 Then
                    TabControl1.SelectedIndex = 2
                    Main.Msg.msgErro("Você não pode escolher outro aluno sem ter terminado este. Caso não seja possível prosseguir com este aluno, apague os alimentos incompletos.")

                End If

            End If

            ' Buttons carry their tab index in Tag; a button whose Tag is empty is left alone, any
            ' other is shown only when its Tag equals the current tab, compared through late
            ' binding of the Object Tag.
            Dim Q As Integer
            For Q = 0 To Me.Controls.Count - 1
                If (TypeOf Me.Controls(Q) Is System.Windows.Forms.Button) Then
                    If Me.Controls(Q).Tag <> "" Then
                        If Me.Controls(Q).Tag = TabControl1.SelectedIndex Then
                            Me.Controls(Q).Visible = True
                        Else
                            Me.Controls(Q).Visible = False

                        End If
                    End If
                End If
            Next
            ' After a step back there is always a next tab, so Próximo is shown; Anterior is
            ' hidden only on the first tab.
            btnProximo.Visible = True
            If TabControl1.SelectedIndex = 0 Then
                btnAnterior.Visible = False
            Else
                btnAnterior.Visible = True
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Moves one tab forward, never past the last tab, index 5.
    ''' </summary>
    Private Sub btnProximo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProximo.Click
        Try
            If TabControl1.SelectedIndex < 5 Then
                TabControl1.SelectedIndex = TabControl1.SelectedIndex + 1
            End If
            ' Entering tab 1 reloads the pupil list through sqlAluno.
            If TabControl1.SelectedIndex = 1 Then
                sqlAluno()

            End If

            ' Tab 2 needs a pupil picked in cmbAluno and an answer accepted by permitirPassartab;
            ' otherwise the wizard returns to tab 1. Tab 2's loading in
            ' TabControl1_SelectedIndexChanged has already run by the time this check fails.
            If TabControl1.SelectedIndex = 2 Then
                If Trim(cmbAluno.Text) = "" Then
                    TabControl1.SelectedIndex = 1
                    Main.Msg.msgErro("Escolha um aluno!")
                Else

                    If permitirPassartab() = False Then
                        TabControl1.SelectedIndex = 1
                        Main.Msg.msgErro("Você deve selecionar uma opção!")
                    End If
                End If

            End If
            ' Tab 4 is reachable only once RecordatorioLiberado is True; otherwise the user is
            ' sent back to tab 3.
            If TabControl1.SelectedIndex = 4 Then
                If RecordatorioLiberado = False Then
                    TabControl1.SelectedIndex = 3
                    Main.Msg.msgErro("O Recordátorio ainda não acabou!")
                End If

            End If

            ' Same Tag-based button visibility as in btnAnterior_Click, applied to the tab reached
            ' after any forced return.
            Dim Q As Integer
            For Q = 0 To Me.Controls.Count - 1
                If (TypeOf Me.Controls(Q) Is System.Windows.Forms.Button) Then
                    If Me.Controls(Q).Tag <> "" Then
                        If Me.Controls(Q).Tag = TabControl1.SelectedIndex Then
                            Me.Controls(Q).Visible = True
                        Else
                            Me.Controls(Q).Visible = False

                        End If
                    End If
                End If
            Next

            ' After a step forward Anterior is always shown; Próximo is hidden only on the last
            ' tab.
            btnAnterior.Visible = True
            If TabControl1.SelectedIndex = 5 Then
                btnProximo.Visible = False
            Else
                btnProximo.Visible = True

            End If
        Catch
            Main.Msg.msgErro("Erro: btnProximo!")
        End Try
    End Sub

    ''' <summary>
    ''' Fires on every change of tab, including the forced returns made by the two navigation
    ''' buttons, so the three shared buttons are hidden first and then shown again only for tabs 0,
    ''' 4 and 5. Tab 1 only hides them.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Try
            btnBackup.Visible = False
            btnSair.Visible = False
            btnEntrevistador.Visible = False

            'Primeria aba, apresenta opção de backup que não aparece nas outras abas
            If TabControl1.SelectedIndex = 0 Then
                btnSair.Visible = True
                btnEntrevistador.Visible = True
                btnBackup.Visible = True

            ElseIf TabControl1.SelectedIndex = 5 Then
                btnSair.Visible = True
                btnEntrevistador.Visible = True
                LblStatus.Visible = False


            ElseIf TabControl1.SelectedIndex = 2 Then
                ' Entering tab 2 sets the flag that btnProximo checks before allowing tab 4, so
                ' any visit to tab 2, even a forced one, releases it. The combo lists are refilled
                ' and each reset to its first item on every visit.
                RecordatorioLiberado = True
                PreencheGridAlimentosAdicionados()
                PreencheHora()
                PreencheLocal()
                PreencheOcasiao()
                PreencheGridAlimentos()

            ElseIf TabControl1.SelectedIndex = 3 Then
                ' Errors while filling tab 3 are shown with their own text in this inner handler,
                ' so the outer generic message is not shown for them.
                Try
                    preencherGridAlimentosRelacionados()
                    pintaGrid()
                Catch ex As Exception
                    MsgBox(ex.Message)

                End Try

            ElseIf TabControl1.SelectedIndex = 4 Then
                btnSair.Visible = True
                btnEntrevistador.Visible = True
                ' Counts the interviewees that have at least one row in T_ALIMENTACAO: DISTINCT
                ' leaves one row per ENTREVISTADO_ID and RecordCount gives their number, with "0"
                ' when the result is empty.
                Dim queryAlunosColetados As New cBancoDados.TQuery
                With queryAlunosColetados

                    .SQL_Clear()
                    .SQL_Add(" SELECT distinct ENTREVISTADO_ID FROM T_ALIMENTACAO ")
                    .Open()
                    If Not queryAlunosColetados.IsEmpty Then
                        lblAlunosColetados.Text = CStr(queryAlunosColetados.RecordCount)
                    Else
                        lblAlunosColetados.Text = "0"
                    End If
                End With
            End If
        Catch
            Main.Msg.msgErro("Erro: TabControl1!")
        End Try
    End Sub

    ''' <summary>
    ''' Lists the preparations linked to food nID through T_ALIMENTO_PREPARACAO, after a leading
    ''' blank item with number 0 that stands for no preparation. The combo is cleared first so
    ''' preparations of the previously chosen food never remain. SelectedIndex is set only inside
    ''' the loop, so with no linked rows the blank item is present but nothing is selected.
    ''' </summary>
    Private Sub PreenchePreparacao(ByVal nID As Integer)
        Try
            With querypreparacao
                .SQL_Clear()

                .SQL_Add(" SELECT PRE.ID, PRE.NOME FROM " & _
                         "T_ALIMENTO A, " & _
                         "T_ALIMENTO_PREPARACAO ALIPRE, " & _
                         "T_PREPARACAO PRE " & _
                         " WHERE A.ID = ALIPRE.ALIMENTO_ID AND " & _
                         " PRE.ID = ALIPRE.PREPARACAO_ID AND " & _
                         " ALIPRE.ALIMENTO_ID  = ")
                .SQL_Add(CStr(nID))
                .Open()

                cmbPreparacao.Text = ""
                cmbPreparacao.Items.Clear()
                cmbPreparacao.Items.Add(New cNumeroDescricao(0, ""))
                Do While Not .Eof And Not .IsEmpty
                    cmbPreparacao.Items.Add(New cNumeroDescricao(.FieldByName("ID").AsString, .FieldByName("NOME").AsString))
                    cmbPreparacao.SelectedIndex = 0
                    .Next()
                Loop
            End With
        Catch
            Main.Msg.msgErro("Erro: PreenchePreparacao!")
        End Try
    End Sub
    ''' <summary>
    ''' The numbers 1 to 3 are the LOCAL_ID values that the CASE in PreencheGridAlimentosAdicionados
    ''' turns back into text; the first place is selected by default.
    ''' </summary>
    Private Sub PreencheLocal()
        Try
            cmbLocal.Items.Clear()
            cmbLocal.Items.Add(New cNumeroDescricao(1, "NA RUA"))
            cmbLocal.Items.Add(New cNumeroDescricao(2, "NA CASA"))
            cmbLocal.Items.Add(New cNumeroDescricao(3, "NA ESCOLA"))

            cmbLocal.SelectedIndex = 0
        Catch ex As Exception
            Main.Msg.msgErro("Erro: PreencheLocal!")
        End Try
    End Sub
    ''' <summary>
    ''' Hours run 1 to 23 and then 0, so index 0 selects hour 1 and midnight is the last item, index
    ''' 23.
    ''' </summary>
    Private Sub PreencheHora()
        Try

            cmbHora.Items.Clear()
            cmbHora.Items.Add(1)
            cmbHora.Items.Add(2)
            cmbHora.Items.Add(3)
            cmbHora.Items.Add(4)
            cmbHora.Items.Add(5)
            cmbHora.Items.Add(6)
            cmbHora.Items.Add(7)
            cmbHora.Items.Add(8)
            cmbHora.Items.Add(9)
            cmbHora.Items.Add(10)
            cmbHora.Items.Add(11)
            cmbHora.Items.Add(12)
            cmbHora.Items.Add(13)
            cmbHora.Items.Add(14)
            cmbHora.Items.Add(15)
            cmbHora.Items.Add(16)
            cmbHora.Items.Add(17)
            cmbHora.Items.Add(18)
            cmbHora.Items.Add(19)
            cmbHora.Items.Add(20)
            cmbHora.Items.Add(21)
            cmbHora.Items.Add(22)
            cmbHora.Items.Add(23)
            cmbHora.Items.Add(0)
            cmbHora.SelectedIndex = 0
        Catch ex As Exception
            Main.Msg.msgErro("Erro: PreencheHora!")
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the lookup lists in this fixed order; a failure in any call skips the calls after it
    ''' and shows a single message.
    ''' </summary>
    Private Sub CarregaSQLS()
        Try
            sqlUF()
            sqlMunic()
            sqlEscola()
            sqlTurma()
            sqlAluno()
        Catch ex As Exception
            Main.Msg.msgErro("carregaSQLs!")
        End Try


    End Sub

    ''' <summary>
    ''' The name filter applies only from three typed characters upward, and single quotes are
    ''' doubled before going into the LIKE pattern. Example: "pão" gives LIKE '%pão%', while "pã"
    ''' lists every food. Running the query and filling the results is left to sqlAlimento.
    ''' </summary>
    Public Sub PreencheGridAlimentos()
        Try
            Dim sqlPreencheGridAlimento As String
            If txtAlimentacao.Text.Length > 2 Then
                sqlPreencheGridAlimento = " SELECT ID, NOME FROM T_ALIMENTO  WHERE NOME LIKE '%" & Replace(txtAlimentacao.Text, "'", "''") & "%'"
            Else
                sqlPreencheGridAlimento = " SELECT ID, NOME FROM T_ALIMENTO "
            End If

            sqlAlimento(sqlPreencheGridAlimento)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Public Sub PreencheGridAlimentosAdicionados()
        Try
            Dim sqlPreencheGridAlimentoAdicionado As String
            ' Only rows whose ALIMENTO_ID exists appear in the grid; the outer join keeps a row whose
            ' PREPARACAO_ID has no match, such as 0, with no preparation name.
            sqlPreencheGridAlimentoAdicionado = " SELECT A.ID, AL.NOME ALIMENTO, P.NOME PREPARACAO, A.HORA, " & _
                                            "CASE A.LOCAL_ID " & _
                                                "WHEN 1 THEN 'NA RUA' " & _
                                                "WHEN 2 THEN  'EM CASA' " & _
                                                "WHEN 3 THEN  'NA ESCOLA' " & _
                                            "END AS LOCAL " & _
                                            "FROM T_ALIMENTACAO A LEFT JOIN T_PREPARACAO P ON P.ID = A.PREPARACAO_ID, T_ALIMENTO AL " & _
                                            " WHERE AL.ID = A.ALIMENTO_ID " & _
                                            " AND ENTREVISTADO_ID = '" & Replace(mFiltro.NumeroAlunoAtual, "'", "''") & "'"
            ' Sorting by A.ID puts the row with the highest ID last, and that last row is the one
            ' btnSalvaAlimento moves to after a save.
            sqlPreencheGridAlimentoAdicionado &= " ORDER BY A.ID "
            DataGridViewAlimentosAdicionados.DataSource = cBancoDados.ExecutaSQLRetornaDSstr(sqlPreencheGridAlimentoAdicionado).Tables(0)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Any edit clears codAlimento, so a food counts as chosen only while its text has not been
    ''' changed since it was picked. The search list is shown and refreshed only for more than two
    ''' characters and while naoselecao is True, and focus goes back to the text box so typing can
    ''' continue.
    ''' </summary>
    Private Sub txtAlimentacao_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAlimentacao.TextChanged
        Try
            codAlimento = ""
            If txtAlimentacao.Text.Length > 2 And naoselecao Then
                cmbAlimento.Visible = True
                cmbAlimento.Show()
                PreencheGridAlimentos()
                txtAlimentacao.Focus()
            End If
        Catch ex As Exception

        End Try

    End Sub

    Public Sub DataGridAlimento_DuploClick(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Three outcomes depend on codAlimento and the fields. No food code means the typed name is
    ''' not a known food, so adding it is offered in frmInserirNovo. Text, code and unit all filled
    ''' leads to a save. A code with empty text, or text and code with no unit, only shows a
    ''' message.
    ''' </summary>
    Private Sub btnSalvaAlimento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvaAlimento.Click
        Try
            If codAlimento = "" Then
                ' On confirmation the typed name is passed through mFiltro.NomeAlimento to the
                ' modal form; clearing the text afterwards raises TextChanged, which clears
                ' codAlimento again.
                If Main.Msg.msgConfirma("O alimento """ & txtAlimentacao.Text & """ não consta em nossa base de dados. Dejesa adicioná-lo?", True) Then
                    mFiltro.NomeAlimento = txtAlimentacao.Text
                    cmbAlimento.Visible = False
                    Main.Forms.AbreFormModal("frmInserirNovo")
                    txtAlimentacao.Text = ""
                End If
            ElseIf txtAlimentacao.Text <> "" And codAlimento <> "" And cmbUnidade.Text <> "" Then
                ' DoInsertAlimento runs before the transaction opens, and only
                ' pQueryInsert.ExecSQL runs inside it; any exception in this method ends in the
                ' Rollback below.
                DoInsertAlimento()
                cBancoDados.TDatabase.StartTransaction()
                pQueryInsert.ExecSQL()
                cBancoDados.TDatabase.Commit()
                ' Once a food is saved the recall is no longer abandoned, which makes btnAnterior
                ' refuse the way back to tab 1 while the grid has rows.
                RecordatorioAbandonado = False
                ' The grid is reloaded before LocalizarNaGrid so that the new row exists as the
                ' last row (RowCount - 1) when it is located.
                PreencheGridAlimentosAdicionados()
                txtAlimentacao.Text = ""
                LocalizarNaGrid(DataGridViewAlimentosAdicionados, DataGridViewAlimentosAdicionados.RowCount - 1)
                codAlimento = ""
                Me.btnExcluirAlimentonovo.Visible = False
                txtAlimentacao.Focus()
            ElseIf txtAlimentacao.Text = "" Then
                Main.Msg.msgInformation("Escolha um Alimento")
                cmbAlimento.Visible = False
                txtAlimentacao.Focus()
            ElseIf cmbUnidade.Text = "" Then
                Main.Msg.msgErro("Unidade deve ser preenchida!")
                cmbUnidade.Focus()

            End If
        Catch ex As Exception
            cBancoDados.TDatabase.Rollback()
            Main.Msg.msgErro("Erro: Operação não realizada")
        End Try
    End Sub

    ''' <summary>
    ''' Occasion numbers 1 to 6 are listed in a fixed order, and the first occasion is selected by
    ''' default.
    ''' </summary>
    Private Sub PreencheOcasiao()
        Try
            cmbOcasiao.Items.Clear()
            cmbOcasiao.Items.Add(New cNumeroDescricao(1, "CAFÉ DA MANHÃ"))
            cmbOcasiao.Items.Add(New cNumeroDescricao(2, "ALMOÇO"))
            cmbOcasiao.Items.Add(New cNumeroDescricao(3, "LANCHE"))
            cmbOcasiao.Items.Add(New cNumeroDescricao(4, "JANTAR"))
            cmbOcasiao.Items.Add(New cNumeroDescricao(5, "CEIA"))
            cmbOcasiao.Items.Add(New cNumeroDescricao(6, "OUTRA OCASIÃO"))
            cmbOcasiao.SelectedIndex = 0
        Catch ex As Exception
            Main.Msg.msgErro("Erro: PreencheOcasio!")
        End Try
    End Sub


End Class
