' Part of the main form that looks up foods while a dietary recall is entered, and closes a
' collection round. Choosing a food in cmbAlimento or cmbPreparacao stores its ID in codAlimento,
' copies its name into txtAlimentacao and refills the dependent preparation, addition and unit
' combos. On closing, gera makes a backup, copies new foods, all consumption rows and the new
' foods' links into the form's ds, writes them to one XML file and empties T_ALIMENTACAO inside a
' transaction. Separately, btnDescarga writes the joined consumption data to a CSV file, and
' Transmitir_Data_Set reads the exported XML back.
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe
Imports System.Text.RegularExpressions

Partial Public Class frmPrincipal
    Inherits frmModeloForm

#Region "Declaração de variaveis globais do Formulário "

    Const sucesso As Integer = 0
    ''' <summary>
    ''' Each addition query is kept for the life of the form and reused by its matching
    ''' PreencheAdicao method, which clears the SQL text before every use.
    ''' </summary>
    Private queryAdicao As New cBancoDados.TQuery
    Private queryAdicao2 As New cBancoDados.TQuery
    Private queryAdicao3 As New cBancoDados.TQuery
    Private pQueryInsert As New cBancoDados.TQuery
    Private pQueryDelete As New cBancoDados.TQuery
    ''' <summary>
    ''' ID of the food currently chosen, kept as text from cNumeroDescricao.numero. The selection
    ''' handlers set it; DoDeleteAlimentoInserido binds it as a parameter, and the fill methods
    ''' convert it with CInt.
    ''' </summary>
    Private codAlimento As String
    ''' <summary>
    ''' Lowered to False only while this file's handlers write txtAlimentacao.Text from a combo
    ''' item, and raised again right after.
    ''' </summary>
    Private naoselecao As Boolean = True
    ''' <summary>
    ''' Counts how many times cmbAlimento has gained focus since a food was last taken from it;
    ''' reset to 0 whenever a selection is taken.
    ''' </summary>
    Private ContaApertarEnter As Integer
    Private RecordatorioLiberado As Boolean
    Private RecordatorioAbandonado As Boolean
    Private Linha As Integer

#End Region

    ''' <summary>
    ''' Removes the food whose ID is in codAlimento together with every consumption row, preparation
    ''' link and unit link that names it. codAlimento must already be set by one of the selection
    ''' handlers.
    ''' </summary>
    Public Sub DoDeleteAlimentoInserido()
        Dim oQuery As cBancoDados.TQuery
        Try
            ' All four deletes and the commit come after this call, so the Rollback in the outer
            ' handler covers any of them.
            cBancoDados.TDatabase.StartTransaction()
            oQuery = New cBancoDados.TQuery
            With oQuery
                ' A failure in any of the four deletes is reported here and passed on to the
                ' Rollback below, so the commit runs only when all four succeeded.
                Try '#### se der erro eu apenas mando msg e dou rollback
                    '#### deleta alimento sem preparação
                    .SQL_Clear()
                    ' The one query object is reused for every statement, so SQL_Clear and
                    ' Parameters_Clear run before each one to keep the previous text and parameter
                    ' from carrying over.
                    .SQL_Add(" DELETE FROM T_ALIMENTO WHERE ID =@ID ")
                    .Parameters_Clear()
                    .Parameter_Add("@ID", codAlimento)
                    .ExecSQL()

                    '#### Deleta qualquer alimentação feita a partir do ALIMENTO_ID que foi passado
                    .SQL_Clear()
                    .SQL_Add(" DELETE FROM T_ALIMENTACAO WHERE ALIMENTO_ID =@ALIMENTO_ID ")
                    .Parameters_Clear()
                    .Parameter_Add("@ALIMENTO_ID", codAlimento)
                    .ExecSQL()

                    '#### Deleta um alimento associado a sua preparação e sua tipo_unidade
                    .SQL_Clear()
                    .SQL_Add(" DELETE FROM T_ALIMENTO_PREPARACAO WHERE ALIMENTO_ID =@ALIMENTO_ID ")
                    .Parameters_Clear()
                    .Parameter_Add("@ALIMENTO_ID", codAlimento)
                    .ExecSQL()

                    '#### deleta todos os tipos de Unidades
                    .SQL_Clear()
                    .SQL_Add(" DELETE FROM T_ALIMENTO_TIPOUNIDADE WHERE ALIMENTO_ID =@ALIMENTO_ID ")

                    .Parameters_Clear()
                    .Parameter_Add("@ALIMENTO_ID", codAlimento)
                    .ExecSQL()

                Catch ex As Exception
                    ' After this message the error also reaches the outer handler, so a failed
                    ' delete shows two error messages.
                    Main.Msg.msgErro("Erro: Delete!")
                    Throw
                End Try
                ' If Commit itself throws, control also goes to the outer Rollback, and the
                ' success message is not shown.
                cBancoDados.TDatabase.Commit()
                Main.Msg.msgInformation("Excluído com Sucesso!")
            End With
        Catch ex As Exception
            cBancoDados.TDatabase.Rollback()
            Main.Msg.msgErro("Erro: Operação não realizada")
        End Try
    End Sub

    ''' <summary>
    ''' Although named for the grid, it reads the selection from cmbPreparacao. Any error, such as
    ''' no selected item, which makes CType return Nothing and the property access fail, is
    ''' swallowed without a message.
    ''' </summary>
    Private Sub DataGridViewAlimentos_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

        Try

            naoselecao = False
            txtAlimentacao.Text = CType(Me.cmbPreparacao.SelectedItem, cNumeroDescricao).Descricao
            naoselecao = True

            ' A non-numeric ID makes the CInt below throw, which ends the handler silently before
            ' either fill runs.
            codAlimento = CType(Me.cmbPreparacao.SelectedItem, cNumeroDescricao).numero
            cmbAlimento.Visible = False
            PreenchePreparacao(CInt(codAlimento))
            VerificaNovoAlimento(CInt(codAlimento))

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Runs the caller's SELECT text, which must return ID and NOME columns, and reloads
    ''' cmbAlimento with one item per row.
    ''' </summary>
    Private Sub sqlAlimento(ByVal nTEXT As String)
        Dim oQuery As cBancoDados.TQuery

        Try
            oQuery = New cBancoDados.TQuery
            With oQuery
                .SQL_Clear()
                .SQL_Add(nTEXT)
                .Open()

                ' The text and items are cleared before loading, so a query with no rows leaves
                ' the combo empty rather than showing the previous list.
                Me.cmbAlimento.Text = ""
                Me.cmbAlimento.Items.Clear()
                If Not .IsEmpty Then
                    Do While Not .Eof
                        Me.cmbAlimento.Items.Add(New cNumeroDescricao(.FieldByName("ID").AsString, .FieldByName("NOME").AsString))
                        .Next()
                        ' Setting index 0 on every pass keeps the first row selected after the
                        ' loop; a failure partway leaves the rows read so far and shows a message.
                        Me.cmbAlimento.SelectedIndex = 0
                    Loop
                End If
            End With
        Catch ex As Exception
            Main.Msg.msgErro("Erro: sqlAlimento!")
        End Try
    End Sub

    ''' <summary>
    ''' Runs each time cmbAlimento gains focus. With items present, F4 drops the list open and
    ''' KeyPreview is turned off so the form does not intercept keys while the list is used.
    ''' </summary>
    Private Sub cmbAlimento_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAlimento.Enter
        Try

            If Me.cmbAlimento.Items.Count > 0 Then
                System.Windows.Forms.SendKeys.Send("{F4}")
                Me.KeyPreview = False

                ' First focus gives a count of 1, which only opens the list. Second focus gives 2,
                ' which takes the selected item, fills preparations and the new-food check, and
                ' resets the count to 0. Additions and units are filled only by the KeyPress
                ' handler.
                ContaApertarEnter += 1
                If ContaApertarEnter > 1 Then

                    naoselecao = False
                    txtAlimentacao.Text = CType(Me.cmbAlimento.SelectedItem, cNumeroDescricao).Descricao
                    naoselecao = True
                    codAlimento = CType(Me.cmbAlimento.SelectedItem, cNumeroDescricao).numero
                    Me.cmbAlimento.Visible = False

                    PreenchePreparacao(CInt(codAlimento))
                    VerificaNovoAlimento(CInt(codAlimento))

                    ContaApertarEnter = 0 ' ############ usei ContaApertarEnter para indicar a estrategia de pegar o valor do combo
                    Me.KeyPreview = True

                    txtAlimentacao.Focus()

                End If
            Else
                ' With an empty list there is nothing to choose, so focus moves straight on to the
                ' text box.
                txtAlimentacao.Focus()

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Any key pressed in cmbAlimento takes the item selected at that moment and fills every
    ''' dependent combo. The order matters only in that a failure stops the later fills, and the
    ''' catch hides it without a message.
    ''' </summary>
    Private Sub cmbAlimento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbAlimento.KeyPress
        Try
            naoselecao = False
            txtAlimentacao.Text = CType(Me.cmbAlimento.SelectedItem, cNumeroDescricao).Descricao
            naoselecao = True
            codAlimento = CType(Me.cmbAlimento.SelectedItem, cNumeroDescricao).numero
            cmbAlimento.Visible = False

            PreenchePreparacao(CInt(codAlimento))
            VerificaNovoAlimento(CInt(codAlimento))
            PreencheAdicao(CInt(codAlimento))
            PreencheAdicao2(CInt(codAlimento))
            PreencheAdicao3(CInt(codAlimento))
            PreencheAdicao4(CInt(codAlimento))
            PreencheAdicao5(CInt(codAlimento))
            PreencheUnidade(CInt(codAlimento))

            ' The counter and KeyPreview are reset here as well, since the focus handler may have
            ' left them changed.
            ContaApertarEnter = 0
            Me.KeyPreview = True

            txtAlimentacao.Focus()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtAlimentacao_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAlimentacao.Click
        ' Restores the form-level key handling that cmbAlimento_Enter turns off.
        Me.KeyPreview = True
    End Sub

    ''' <summary>
    ''' Closes a collection. It backs up, then inside one transaction exports new foods (CODALIMENTO
    ''' = 1), all consumption rows, and the preparation and unit links of new foods to one XML file,
    ''' then empties T_ALIMENTACAO. It returns True only when the commit is reached. Any exception
    ''' rolls back, shows a message and the function ends with the default False.
    ''' </summary>
    Public Function gera() As Boolean
        Try

            ' The export folder is the Descarga subfolder of the application path, and gera always
            ' uses the same file name.
            mXML.appPathCompleto = mXML.appPath & "\Descarga\"
            ' An existing file means an earlier export was not yet sent. The function returns
            ' before the backup and before any transaction, so nothing is changed.
            If IO.File.Exists(mXML.appPathCompleto & "dsRecordatorio.XML") = True Then
                Main.Msg.msgInformation("Não é possível finalizar o recordatório, pois existem arquivos a serem descarregados no servidor.")
                Return False
            End If

            ' The backup runs before the transaction starts. fazBackup shows its own errors and
            ' does not throw them, so a failed backup does not stop the closing.
            fazBackup()

            If cBancoDados.TDatabase.oTransacao IsNot Nothing Then cBancoDados.TDatabase.oTransacao = Nothing
            cBancoDados.TDatabase.StartTransaction()

            ' The bar has six steps: 1 to 4 mark the four queries, and it jumps to 6 once the file
            ' is written.
            Me.ProgressBar1.Maximum = 6
            Me.ProgressBar1.Visible = True
            Me.LblStatus.Visible = True
            Me.ProgressBar1.Refresh()

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Me.LblStatus.Text = "Aguarde encerramento..."
            ProgressBar1.Value = 1
            Me.LblStatus.Refresh()

            ' ds is rebuilt on every run because geraDataset adds tables by name, and a second
            ' table named like one from an earlier run would fail.
            ds = New DataSet
            geraDataset("SELECT * FROM T_ALIMENTO WHERE CODALIMENTO = 1 ", "T_ALIMENTO")
            ProgressBar1.Value = 2
            Me.LblStatus.Refresh()

            geraDataset("SELECT * FROM T_ALIMENTACAO", "T_ALIMENTACAO")
            ProgressBar1.Value = 3
            Me.LblStatus.Refresh()

            ' The join to T_ALIMENTO limits the links to foods whose CODALIMENTO is 1, matching
            ' the foods exported above.
            geraDataset(" SELECT P.ALIMENTO_ID, P.PREPARACAO_ID FROM T_ALIMENTO_PREPARACAO P, T_ALIMENTO A " & _
                        " WHERE A.ID = P.ALIMENTO_ID AND A.CODALIMENTO = 1 ", "T_ALIMENTO_PREPARACAO")
            ProgressBar1.Value = 4
            Me.LblStatus.Refresh()

            geraDataset(" SELECT T.ALIMENTO_ID, T.TIPO_UNIDADE_ID FROM T_ALIMENTO_TIPOUNIDADE T, T_ALIMENTO A " & _
                        " WHERE A.ID = T.ALIMENTO_ID AND A.CODALIMENTO = 1 ", "T_ALIMENTO_TIPOUNIDADE")

            ' CreateDirectory does nothing when the folder already exists, so this step is needed
            ' only on the first export.
            IO.Directory.CreateDirectory(mXML.appPathCompleto)
            ' The schema is written with the data, and Transmitir_Data_Set reads it back with
            ' XmlReadMode.ReadSchema.
            ds.WriteXml(mXML.appPathCompleto & "dsRecordatorio.XML", XmlWriteMode.WriteSchema)
            ProgressBar1.Value = 6

            Me.LblStatus.Refresh()
            ' Only T_ALIMENTACAO is emptied here, and only after WriteXml has returned, because a
            ' failed write jumps to the catch first. New foods and their preparation and unit
            ' links stay in their tables. deletarTabela shows its own message on error and passes
            ' the error on, so gera rolls back instead of reaching the commit.
            deletarTabela("DELETE FROM T_ALIMENTACAO")

            Me.ProgressBar1.Visible = False
            Me.LblStatus.Visible = False

            System.Windows.Forms.Cursor.Current = Cursors.Default

            ' The commit comes last. If it or the delete above throws, the catch rolls back, but
            ' the XML file already written stays on disk, and its presence stops the next run at
            ' the file check.
            cBancoDados.TDatabase.Commit()

            Return True

        Catch ex As Exception
            cBancoDados.TDatabase.Rollback()
            Me.ProgressBar1.Visible = False
            Me.LblStatus.Visible = False
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Main.Msg.msgErro("Erro: gera!")
        End Try
    End Function

    ''' <summary>
    ''' Runs SQL, names its first table NomeTabela and appends a copy of it to the form-level ds,
    ''' which it returns. Table names must be unique within ds. A failing query, or a second table
    ''' with the same name, is shown by MessageBox and the error is passed on to the caller.
    ''' </summary>
    Public Function geraDataset(ByVal SQL As String, ByVal NomeTabela As String) As DataSet
        Try
            Dim dsT As DataSet = cBancoDados.ExecutaSQLRetornaDSstr(SQL)
            ' The rename comes before the copy, because DefaultView.ToTable keeps the source
            ' table's name. A copy is needed because a DataTable can belong to only one DataSet,
            ' so adding dsT's own table to ds would throw.
            dsT.Tables(0).TableName = NomeTabela

            '######################### Bloco de união de tabelas ################
            ds.Tables.Add(dsT.Tables(0).DefaultView.ToTable())
            Return ds

        Catch ex As Exception
            ' The cursor is reset here because gera sets the wait cursor before calling. The error
            ' is then rethrown so that gera rolls back.
            System.Windows.Forms.Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message.ToString())
            MessageBox.Show("Classe cXML - GerarXML")
            Throw
        End Try

    End Function

    ''' <summary>
    ''' Runs the statement as given. On error it shows a message and passes the error on.
    ''' </summary>
    Public Sub deletarTabela(ByVal nSQLdeleta As String)
        Dim oQueryDeleta As cBancoDados.TQuery
        Try
            oQueryDeleta = New cBancoDados.TQuery
            ' The query is new, so no SQL_Clear is needed before adding the statement.
            oQueryDeleta.SQL_Add(nSQLdeleta)
            oQueryDeleta.ExecSQL()
        Catch ex As Exception
            Main.Msg.msgErro("Erro: deletarTabela!")
            Throw
        End Try
    End Sub

    Private Sub btnEncerrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEncerrar.Click
        Try

            ' gera returns False both when an earlier export is still pending and after an error.
            ' In both cases it has already shown its own message, so the user also sees this
            ' second notice.
            If Main.Msg.msgConfirma("Deseja encerrar Coleta?", True) Then
                If gera() Then
                    Main.Msg.msgInformation("Encerramento da coleta realizado com sucesso!")
                Else
                    Main.Msg.msgInformation("Encerramento NÃO realizado!")

                End If
            End If

        Catch ex As Exception
            Main.Msg.msgErro("Erro: button1!")
        End Try

    End Sub

    ''' <summary>
    ''' Opens the backup form without blocking, runs its Backup(True) and Atualizar steps, and then
    ''' disposes it. Errors are only shown, so a caller always continues.
    ''' </summary>
    Public Sub fazBackup()

        Try
            Dim objInstancia As New frmBackup
            objInstancia.Show()
            objInstancia.Backup(True)
            objInstancia.Atualizar()
            objInstancia.Dispose()
            Me.Refresh()

        Catch ex As Exception
            Main.Msg.msgErro("Erro: fazBackup!")

        End Try

    End Sub

    Private Sub btnBackup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBackup.Click
        ' The form is opened modally, so this handler returns only after it is closed.
        Main.Forms.AbreFormModal("frmBackup")
    End Sub

    ''' <summary>
    ''' Writes each consumption row, joined with its pupil, food, preparation and unit, as one line
    ''' of resultado.csv in the application directory, replacing any earlier file.
    ''' </summary>
    Private Sub btnDescarga_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDescarga.Click
        Dim sw As System.IO.StreamWriter = Nothing
        Try
            Dim oQuery As New cBancoDados.TQuery
            ' If another program holds the file open, this constructor throws while sw is still
            ' Nothing, which is how the handler below tells that case apart.
            sw = New System.IO.StreamWriter(cBancoDados.DiretorioAplicacao & "\resultado.csv")
            Main.Msg.msgErro("O arquivo será gravado no diretório: " & cBancoDados.DiretorioAplicacao & "\resultado.csv")

            With oQuery
                .SQL_Clear()
                ' A consumption row without a matching food or pupil does not appear in the CSV; one
                ' without a matching preparation or unit (stored as 0) does, with those fields empty.
                ' An occasion or place code outside the CASE lists yields NULL.
                .SQL_Add(" SELECT ALU.ID_ALUNO, ALU.NOME, ALU.SEXO, ALU.DT_NASC, A.ID, AL.NOME ALIMENTO, " & _
                         "AL.CODALIMENTO CODALIMENTO, P.NOME PREPARACAO, A.PREPARACAO_ID, A.HORA, " & _
                         "CASE A.OCASIAO_ID WHEN 1 THEN 'CAFE DA MANHA' WHEN 2 THEN  'ALMOCO' WHEN 3 THEN  'LANCHE' WHEN 4 THEN  'JANTAR' WHEN 5 THEN  'CEIA' " & _
                         "WHEN 6 THEN  'OUTRA OCASIAO' END AS OCASIAO_ID, " & _
                         "CASE A.LOCAL_ID WHEN 1 THEN 'NA RUA' WHEN 2 THEN  'EM CASA' WHEN 3 THEN  'NA ESCOLA' " & _
                         "END AS LOCAL, " & _
                         "TU.NOME AS UNIDADE, A.QUANTIDADE AS QUANTIDADE, " & _
                         "TU.ID IDUNIDADE, " & _
                         "CASE AL.CODALIMENTO WHEN 1 THEN 'S' ELSE 'N' END AS CODALIMENTONOVO, " & _
                         "A.UTILIZA_FREQUENTEMENTE  " & _
                         ",A.UTILIZA, A.HABITO, A.UTILIZOU_1, A.UTILIZOU_2, A.UTILIZOU_3, A.UTILIZOU_4, A.UTILIZOU_5, A.UTILIZOU_6, A.UTILIZOU_7, A.UTILIZOU_8, A.FAZ_DIETA, A.DIETA_PARA_1, A.DIETA_PARA_2, A.DIETA_PARA_3, A.DIETA_PARA_4, A.DIETA_PARA_5, A.DIETA_PARA_6, A.ADICAO_ID, A.ADICAO_ID_2, A.ADICAO_ID_3, A.ADICAO_ID_4, A.ADICAO_ID_5, A.DIA_RECORDADO, A.ATIPICO " & _
                         " FROM T_ALIMENTACAO A LEFT JOIN T_PREPARACAO P ON P.ID = A.PREPARACAO_ID LEFT JOIN T_TIPOUNIDADE TU ON TU.ID = A.TIPO_UNIDADE_ID, T_ALIMENTO AL, T_ALUNO ALU " & _
                         " WHERE AL.ID = A.ALIMENTO_ID " & _
                         " AND ALU.ID_ALUNO = A.ENTREVISTADO_ID " & _
                         " order by ALU.ID_ALUNO, ALU.NOME, A.ID, AL.NOME, P.NOME, A.HORA ")
                ' A.ID is selected only for the ordering and is not written to the file.
                .Open()


                ' The header has 40 names. Each data line writes the same 40 values in the same
                ' order, each followed by a comma, so data lines end with an empty 41st field.
                sw.WriteLine("codigo,nome do aluno,sexo,data de nascimento,alimento,codigo do alimento (POF),preparacao,codigo preparacao,horario,ocasiao de consumo, local,unidade,codigo unidade,quantidade,novo (s/n),utiliza_frequentemente,utiliza, habito, utilizou_1, utilizou_2, utilizou_3,utilizou_4, utilizou_5, utilizou_6, utilizou_7, utilizou_8, faz_dieta, dieta_para_1, dieta_para_2, dieta_para_3, dieta_para_4, dieta_para_5, dieta_para_6, adicao_id, adicao_id_2, adicao_id_3, adicao_id_4, adicao_id_5, dia_recordado, atipico")

                ' An empty result writes the header line only.
                Do While Not .Eof And Not .IsEmpty
                    ' Values are not quoted, so commas inside them are replaced by periods; for
                    ' example, "Arroz, feijao" is written as "Arroz. feijao".
                    sw.WriteLine(TirarVirgula(.FieldByName("ID_ALUNO").AsString) & "," & _
                        TirarVirgula(.FieldByName("NOME").AsString) & "," & _
                        TirarVirgula(.FieldByName("SEXO").AsString) & "," & _
                        TirarVirgula(.FieldByName("DT_NASC").AsString) & "," & _
                        TirarVirgula(.FieldByName("ALIMENTO").AsString) & "," & _
                        TirarVirgula(.FieldByName("CODALIMENTO").AsString) & "," & _
                        TirarVirgula(.FieldByName("PREPARACAO").AsString) & "," & _
                        TirarVirgula(.FieldByName("PREPARACAO_ID").AsString) & "," & _
                        TirarVirgula(.FieldByName("HORA").AsString) & "," & _
                        TirarVirgula(.FieldByName("OCASIAO_ID").AsString) & "," & _
                        TirarVirgula(.FieldByName("LOCAL").AsString) & "," & _
                        TirarVirgula(.FieldByName("UNIDADE").AsString) & "," & _
                        TirarVirgula(.FieldByName("IDUNIDADE").AsString) & "," & _
                        TirarVirgula(.FieldByName("QUANTIDADE").AsString) & "," & _
                        TirarVirgula(.FieldByName("CODALIMENTONOVO").AsString) & "," & _
                        TirarVirgula(.FieldByName("UTILIZA_FREQUENTEMENTE").AsString) & "," & _
                        TirarVirgula(.FieldByName("UTILIZA").AsString) & "," & _
                        TirarVirgula(.FieldByName("HABITO").AsString) & "," & _
                        TirarVirgula(.FieldByName("UTILIZOU_1").AsString) & "," & _
                        TirarVirgula(.FieldByName("UTILIZOU_2").AsString) & "," & _
                        TirarVirgula(.FieldByName("UTILIZOU_3").AsString) & "," & _
                        TirarVirgula(.FieldByName("UTILIZOU_4").AsString) & "," & _
                        TirarVirgula(.FieldByName("UTILIZOU_5").AsString) & "," & _
                        TirarVirgula(.FieldByName("UTILIZOU_6").AsString) & "," & _
                        TirarVirgula(.FieldByName("UTILIZOU_7").AsString) & "," & _
                        TirarVirgula(.FieldByName("UTILIZOU_8").AsString) & "," & _
                        TirarVirgula(.FieldByName("FAZ_DIETA").AsString) & "," & _
                        TirarVirgula(.FieldByName("DIETA_PARA_1").AsString) & "," & _
                        TirarVirgula(.FieldByName("DIETA_PARA_2").AsString) & "," & _
                        TirarVirgula(.FieldByName("DIETA_PARA_3").AsString) & "," & _
                        TirarVirgula(.FieldByName("DIETA_PARA_4").AsString) & "," & _
                        TirarVirgula(.FieldByName("DIETA_PARA_5").AsString) & "," & _
                        TirarVirgula(.FieldByName("DIETA_PARA_6").AsString) & "," & _
                        TirarVirgula(.FieldByName("ADICAO_ID").AsString) & "," & _
                        TirarVirgula(.FieldByName("ADICAO_ID_2").AsString) & "," & _
                        TirarVirgula(.FieldByName("ADICAO_ID_3").AsString) & "," & _
                        TirarVirgula(.FieldByName("ADICAO_ID_4").AsString) & "," & _
                        TirarVirgula(.FieldByName("ADICAO_ID_5").AsString) & "," & _
                        TirarVirgula(.FieldByName("DIA_RECORDADO").AsString) & "," & _
                        TirarVirgula(.FieldByName("ATIPICO").AsString) & ",")
                    .Next()
                Loop
            End With

            ' Close flushes the buffered lines; without it the file could be left short.
            sw.Close()
            sw.Dispose()

        Catch ex As Exception
            ' On a failure after the file opened, it is closed so the handle is released, and the
            ' lines already written stay in it.
            If sw Is Nothing Then
                Main.Msg.msgErro("O arquivo deve estar aberto. Você deve fechar o arquivo antes de gerar outro arquivo!")
            Else
                sw.Close()
                Main.Msg.msgErro("Erro: " & ex.Message)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Replaces every comma with a period so a value cannot split into two CSV columns.
    ''' </summary>
    Private Function TirarVirgula(ByVal s As String) As String
        Return s.ToString().Replace(",", ".")
    End Function

    ''' <summary>
    ''' Loads the exported recall XML from the Descarga folder under cBancoDados.DiretorioAplicacao,
    ''' with its schema, and returns the result of Atualiza_Recordatorio. A file with no tables, a
    ''' missing file or any other error shows a red status message and returns False.
    ''' </summary>
    Private Function Transmitir_Data_Set() As Boolean
        Dim dsTransmitido As New DataSet()
        Try
            dsTransmitido.ReadXml(cBancoDados.DiretorioAplicacao & "\Descarga\dsRecordatorio.xml", XmlReadMode.ReadSchema)
            If dsTransmitido.Tables.Count = 0 Then
                ExibirMensagem("O arquivo descarregado não contém dados.", 1)
                Return False
            End If

            Dim Reco As New cNumeroDescricao
            Return Reco.Atualiza_Recordatorio(dsTransmitido)

        Catch ex As Exception
            ExibirMensagem("Erro na leitura, transmissão ou atualização do dataset:" & System.Environment.NewLine & ex.Message, 1)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Shows a status line in the form. tipo 0 is black, and any other value is red; the callers in
    ''' this file pass 1.
    ''' </summary>
    Private Sub ExibirMensagem(ByVal msg As String, ByVal tipo As Integer)
        Me.LblStatus.Text = msg
        If tipo = 0 Then
            Me.LblStatus.ForeColor = Color.Black
        Else
            Me.LblStatus.ForeColor = Color.Red
        End If
        Me.LblStatus.Refresh()
    End Sub

    ''' <summary>
    ''' True when name resolution of a public host succeeds. Any exception, including no network,
    ''' gives False; only DNS is used, and no connection is opened.
    ''' </summary>
    Private Function CheckInternetConnection() As Boolean
        Try
            System.Net.Dns.GetHostEntry("www.google.com")
            Return True
        Catch
            Return False
        End Try
    End Function

    Public Shared Function Ping(ByVal url As String) As Boolean
        Dim pingSender As New System.Net.NetworkInformation.Ping
        ' The timeout is 10000 ms. Only IPStatus.Success gives True; an exception from Send, such
        ' as an unknown host, is not caught here and reaches the caller.
        Dim reply As System.Net.NetworkInformation.PingReply = pingSender.Send(url, 10000)
        If reply.Status = System.Net.NetworkInformation.IPStatus.Success Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub Button7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Selects the first tab before running the same steps as the Next button, passing the same
        ' sender and arguments on.
        Me.TabControl1.SelectedIndex = 0
        btnProximo_Click(sender, e)
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Main.Forms.AbreFormModal("frmEscola")
        ' The school and class lists are reloaded after the modal form closes, so entries added
        ' there appear in the combos.
        sqlEscola()
        sqlTurma()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Main.Forms.AbreFormModal("frmTurma")
        ' Only the class list is reloaded, since only frmTurma was opened.
        sqlTurma()
    End Sub

    ''' <summary>
    ''' Fills cmbAdicao with the additions linked to food nID, after a blank first item with ID "0",
    ''' and enables only as many of cmbAdicao2 to cmbAdicao5 as .Dados.Count allows.
    ''' </summary>
    Private Sub PreencheAdicao(ByVal nID As Integer)
        Try
            ' All four later combos are enabled first, so a food with no additions, for which the
            ' loop never runs, leaves them all enabled.
            cmbAdicao5.Enabled = True
            cmbAdicao4.Enabled = True
            cmbAdicao3.Enabled = True
            cmbAdicao2.Enabled = True

            With queryAdicao
                .SQL_Clear()
                .SQL_Add(" SELECT DISTINCT AD.ID, AD.NOME FROM T_ALIMENTO A, T_ALIMENTO_ADICAO ALIAD, T_ADICAO AD " & _
                         " WHERE A.ID = ALIAD.ALIMENTO_ID AND  AD.ID = ALIAD.ADICAO_ID AND  ALIAD.ALIMENTO_ID  = ")
                ' nID is an Integer, so its text holds only digits and an optional sign when it is
                ' placed straight into the SQL.
                .SQL_Add(CStr(nID))
                .SQL_Add(" ORDER BY AD.NOME ")
                .Open()

                Me.cmbAdicao.Items.Clear()
                Me.cmbAdicao.Items.Add(New cNumeroDescricao("0", " "))

                Do While Not .Eof And Not .IsEmpty
                    ' With a count of 1, combos 2 to 5 are disabled. With 2, combos 3 to 5 are
                    ' disabled. With 3, combos 4 and 5 are disabled. With 4, only combo 5 is
                    ' disabled, and with 5 or more all stay enabled.
                    If .Dados.Count < 2 Then
                        cmbAdicao5.Enabled = False
                        cmbAdicao4.Enabled = False
                        cmbAdicao3.Enabled = False
                        cmbAdicao2.Enabled = False
                    ElseIf .Dados.Count < 3 Then
                        cmbAdicao5.Enabled = False
                        cmbAdicao4.Enabled = False
                        cmbAdicao3.Enabled = False
                    ElseIf .Dados.Count < 4 Then
                        cmbAdicao5.Enabled = False
                        cmbAdicao4.Enabled = False
                    ElseIf .Dados.Count < 5 Then
                        cmbAdicao5.Enabled = False
                    End If
                    Me.cmbAdicao.Items.Add(New cNumeroDescricao(.FieldByName("ID").AsString, .FieldByName("NOME").AsString))
                    ' Index 0 is the blank item added before the loop, so no addition is chosen
                    ' until the user picks one.
                    Me.cmbAdicao.SelectedIndex = 0
                    .Next()
                Loop
            End With
        Catch ex As Exception
            Main.Msg.msgErro("Erro: PreenchePreparacao!")
        End Try
    End Sub

    ''' <summary>
    ''' Fills cmbAdicao2 from the same query as PreencheAdicao, using its own query object and with
    ''' the same blank first item, but does not change any combo's Enabled state.
    ''' </summary>
    Private Sub PreencheAdicao2(ByVal nID As Integer)
        Try
            With queryAdicao2
                .SQL_Clear()
                .SQL_Add(" SELECT DISTINCT AD.ID, AD.NOME FROM T_ALIMENTO A, T_ALIMENTO_ADICAO ALIAD, T_ADICAO AD " & _
                         " WHERE A.ID = ALIAD.ALIMENTO_ID AND  AD.ID = ALIAD.ADICAO_ID AND  ALIAD.ALIMENTO_ID  = ")
                .SQL_Add(CStr(nID))
                .SQL_Add(" ORDER BY AD.NOME ")
                .Open()

                Me.cmbAdicao2.Items.Clear()
                Me.cmbAdicao2.Items.Add(New cNumeroDescricao("0", " "))
                Do While Not .Eof And Not .IsEmpty
                    Me.cmbAdicao2.Items.Add(New cNumeroDescricao(.FieldByName("ID").AsString, .FieldByName("NOME").AsString))
                    Me.cmbAdicao2.SelectedIndex = 0
                    .Next()
                Loop
            End With
        Catch ex As Exception
            Main.Msg.msgErro("Erro: PreenchePreparacao!")
        End Try
    End Sub

    ''' <summary>
    ''' Fills cmbAdicao3 in the same way as PreencheAdicao2, using queryAdicao3; an error shows a
    ''' message and leaves the combo as far as it was filled.
    ''' </summary>
    Private Sub PreencheAdicao3(ByVal nID As Integer)
        Try
            With queryAdicao3
                .SQL_Clear()
                .SQL_Add(" SELECT DISTINCT AD.ID, AD.NOME FROM T_ALIMENTO A, T_ALIMENTO_ADICAO ALIAD, T_ADICAO AD " & _
                         " WHERE A.ID = ALIAD.ALIMENTO_ID AND  AD.ID = ALIAD.ADICAO_ID AND  ALIAD.ALIMENTO_ID  = ")
                .SQL_Add(CStr(nID))
                .SQL_Add(" ORDER BY AD.NOME ")
                .Open()

                Me.cmbAdicao3.Items.Clear()
                Me.cmbAdicao3.Items.Add(New cNumeroDescricao("0", " "))
                Do While Not .Eof And Not .IsEmpty
                    Me.cmbAdicao3.Items.Add(New cNumeroDescricao(.FieldByName("ID").AsString, .FieldByName("NOME").AsString))
                    Me.cmbAdicao3.SelectedIndex = 0
                    .Next()
                Loop
            End With
        Catch ex As Exception
            Main.Msg.msgErro("Erro: PreenchePreparacao!")
        End Try
    End Sub

End Class
