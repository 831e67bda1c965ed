Imports cBancoDados
''' <summary>
''' Register of the interviewees, the pupils of T_ALUNO whose number every record carries
''' (ENTREVISTADO_ID). Opened by btnEntrevistador of frmPrincipal.
''' </summary>
Public Class frmCadastroEntrevistado

    'objtos para listar dados
    Private nPesquisa As cPesquisa
    ''' <summary>
    ''' Kept on the form and reloaded by each call to sqlEscola.
    ''' </summary>
    Private queryEscola As New cBancoDados.TQuery
    ''' <summary>Format of DT_NASC, the one of the shipped pupils (e.g. 2011-03-05).</summary>
    Private Const cFormatoData As String = "yyyy-MM-dd"

    ''' <summary>
    ''' Builds the grid first and then the school list; a failure in either step is reported with
    ''' the same message.
    ''' </summary>
    Private Sub frmCadastroEntrevistado_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            'carrega grid
            Me.FazerGrid()
            'carrega escolas
            Me.sqlEscola()
        Catch ex As Exception
            Main.Msg.msgErro("Erro: Load!")
        End Try
    End Sub

    Private Sub sqlEscola()
        Try
            'carrega escolas
            With queryEscola
                .SQL_Clear()
                .SQL_Add("  SELECT ID_ESCOLA, NOME_ESCOLA, ENDERECO, NUMERO FROM T_ESCOLAS ")
                .SQL_Add(" order by NOME_ESCOLA ")
                .Open()
                cmbEscola.Items.Clear()
                cmbEscola.Items.Add(New cNumeroDescricao3("", "(TODOS)", ""))
                Do While Not .Eof And Not .IsEmpty
                    ' The third value is the address as "ENDERECO NUMERO".
                    cmbEscola.Items.Add(New cNumeroDescricao3(.FieldByName("ID_ESCOLA").AsString, .FieldByName("NOME_ESCOLA").AsString, .FieldByName("ENDERECO").AsString & " " & .FieldByName("NUMERO").AsString))
                    .Next()
                Loop
                cmbEscola.SelectedIndex = 0
            End With
        Catch ex As Exception
            Main.Msg.msgErro("Erro: sqlEscola!")
        End Try
    End Sub

#Region " frmCadastro_AtualizarCampos "
    Protected Overrides Sub AtualizarCampos()
        ' With no rows in the grid, the fields keep what they already show.
        If gridOpcao.RowCount > 0 Then
            Dim nData As Date
            With gridOpcao.CurrentRow
                ' Appending "" turns a DBNull or Nothing cell into text.
                Me.lblNumero.Text = .Cells("ID_ALUNO").Value & ""
                Me.txtNome.Text = .Cells("NOME").Value & ""
                ' FindStringExact gives -1 when no item matches, which clears the selection.
                Me.cmbSexo.SelectedIndex = Me.cmbSexo.FindStringExact(.Cells("SEXO").Value & "")
                ' A date that does not parse leaves the picker at its earlier value; "2011-03-05"
                ' parses.
                If Date.TryParseExact(.Cells("DT_NASC").Value & "", cFormatoData, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, nData) Then
                    Me.dtpNascimento.Value = nData
                End If
                ' Uses the hidden ID_ESCOLA column of the current row.
                LocalizarNaComboDescricao3(CInt(.Cells("ID_ESCOLA").Value), cmbEscola)
            End With
        End If
    End Sub
#End Region

#Region " frmCadastro_Atualiza "
    Protected Overrides Sub Atualiza()
        Me.FazerGrid()
    End Sub
#End Region

#Region " frmCadastro_Pesquisa "
    Protected Overrides Sub Pesquisa()

        Me.nPesquisa = New cPesquisa

        '*Filtro Fixo para a consulta acompanha no campo a palavra AND
        nPesquisa.pFiltros = " T_ALUNO.ID_ESCOLA = T_ESCOLAS.ID_ESCOLA "
        nPesquisa.pTabelas = " T_ALUNO, T_ESCOLAS "
        nPesquisa.pColunas = "T_ALUNO.ID_ALUNO"
        nPesquisa.pColunas = "T_ALUNO.NOME"
        nPesquisa.pColunas = "T_ALUNO.SEXO"
        nPesquisa.pColunas = "T_ALUNO.DT_NASC"
        nPesquisa.pColunas = "T_ALUNO.ID_ESCOLA"
        nPesquisa.pColunas = "T_ESCOLAS.NOME_ESCOLA"

        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'DESCRIÇÃO DOS CAMPOS para a PESQUISA
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        nPesquisa.AdicionaCampos("NUMERO", "T_ALUNO.ID_ALUNO", 100, cPesquisa.eOpcao.numero, True, True, False)

        nPesquisa.AdicionaCampos("NOME", "T_ALUNO.NOME", 290, cPesquisa.eOpcao.letra, True, True, False)

        nPesquisa.AdicionaCampos("ESCOLA", "T_ESCOLAS.NOME_ESCOLA", 290, cPesquisa.eOpcao.letra, True, True, False)

        nPesquisa.criar()

        ' The grid is rebuilt only when mAplicacao.cancelado is "1"; otherwise gridOpcao keeps the
        ' rows it had.
        If mAplicacao.cancelado = "1" Then 'Se Parametro cancelado for verdadeiro não faz a pesquisa

            Dim nGrid As cGrid = New cGrid

            nPesquisa.montaSql()

            ' Sorted the same way as FazerGrid.
            nGrid.TempSQL = nPesquisa.fTexto & " ORDER BY T_ALUNO.ID_ALUNO "

            ' 6 is the number of entries PreencherLista returns, so every listed column is
            ' created.
            nGrid.SetupDataGridView(Me, gridOpcao, Me.PreencherLista(), 6, True, True)

            nGrid.preencherGrid()

        End If

    End Sub
#End Region

#Region " frmCadastro_DoInsert "
    Protected Overrides Sub DoInsert(ByVal ncodTransacao As String)

        Try

            Dim nFunc As New TFuncoes

            With pQueryInsert

                .SQL_Clear()

                .SQL_Add("INSERT INTO T_ALUNO (ID_ALUNO, NOME, SEXO, DT_NASC, ID_ESCOLA) VALUES" _
                    & " (@ID_ALUNO, @NOME, @SEXO, @DT_NASC, @ID_ESCOLA) ")

                .Parameters_Clear()
                ' A new pupil gets the next free number. A change keeps the number in lblNumero,
                ' because btnSalvar has already deleted the old row in the same transaction.
                If Me.acao = eAcao.INSERIR Then
                    .Parameter_Add("@ID_ALUNO", nFunc.GeraId("T_ALUNO", "ID_ALUNO", ""))
                Else
                    .Parameter_Add("@ID_ALUNO", CInt(Me.lblNumero.Text))
                End If
                .Parameter_Add("@NOME", Me.txtNome.Text)
                .Parameter_Add("@SEXO", Me.cmbSexo.Text)
                ' Stored as text in cFormatoData, which is the format AtualizarCampos parses back.
                .Parameter_Add("@DT_NASC", Me.dtpNascimento.Value.ToString(cFormatoData, Globalization.CultureInfo.InvariantCulture))
                ' Obrigatorios has already made sure a real school, index 1 or higher, is chosen.
                .Parameter_Add("@ID_ESCOLA", CInt(DirectCast(cmbEscola.SelectedItem, cNumeroDescricao3).numero))

            End With

        Catch ex As Exception
            Main.Msg.msgErro("Erro: DoInsertEntrevistado!")
        End Try

    End Sub
#End Region

#Region " frmCadastro_BeforeInsert "
    Public Overrides Function BeforeInsert() As Boolean
        Return Me.Obrigatorios()
    End Function
#End Region

#Region " frmCadastro_BeforeUpdate "
    Public Overrides Function BeforeUpdate() As Boolean
        Return Me.Obrigatorios()
    End Function
#End Region

    ''' <summary>Name and school are required, for a new pupil and for a change alike.</summary>
    Private Function Obrigatorios() As Boolean

        If Trim(txtNome.Text) = "" Then
            Main.Msg.msgInformation("Nome obrigatório!")
            Return False
        End If

        If cmbEscola.SelectedIndex < 1 Then
            Main.Msg.msgInformation("Escola obrigatória!")
            Return False
        End If

        Return True

    End Function

#Region " PreencherLista "
    Private Function PreencherLista() As Dictionary(Of String, String)

        Dim nLista = New Dictionary(Of String, String)

        ' Each key is a column name of the SELECT; each value is "Header/width".
        nLista.Add("ID_ALUNO", "Numero/80")
        nLista.Add("NOME", "Nome/330")
        nLista.Add("SEXO", "Sexo/60")
        nLista.Add("DT_NASC", "Nascimento/130")
        ' Width 0: AtualizarCampos reads ID_ESCOLA from the current row to reselect the school.
        nLista.Add("ID_ESCOLA", "codigo Escola/0")
        nLista.Add("NOME_ESCOLA", "Escola/400")

        Return nLista

    End Function
#End Region

#Region " Bloquear "
    Public Overrides Sub Bloquear(ByVal nBoolean As Boolean)

        ' True opens the fields for editing; False locks them.
        Me.txtNome.Enabled = nBoolean 'nboolean = true ou false
        Me.cmbSexo.Enabled = nBoolean
        Me.dtpNascimento.Enabled = nBoolean
        Me.cmbEscola.Enabled = nBoolean

    End Sub
#End Region

#Region " frmCadastro_DoDelete "
    Protected Overrides Sub DoDelete()

        ' No Catch here: an error reaches frmCadastro, which rolls the transaction back and
        ' reports it, so a failed delete is never followed by "Excluído com Sucesso!".
        If Not IsNumeric(Me.lblNumero.Text) Then
            Main.Msg.msgInformation("Número obrigatório!")
            ' Throwing stops the delete and lets btnSalvar or btnExcluir roll the transaction
            ' back.
            Throw New ArgumentException("Número obrigatório!")
        End If

        With pQueryDelete
            .SQL_Clear()
            .SQL_Add(" DELETE FROM T_ALUNO WHERE ID_ALUNO = @ID_ALUNO ")
            .Parameters_Clear()
            .Parameter_Add("@ID_ALUNO", CInt(Me.lblNumero.Text))
            .ExecSQL()
        End With

    End Sub
#End Region

    Public Sub FazerGrid()
        Me.nGrid = New cGrid
        ' The join is made in the WHERE clause, so a pupil whose ID_ESCOLA has no row in T_ESCOLAS
        ' does not appear.
        Me.nGrid.TempSQL = "  SELECT T_ALUNO.ID_ALUNO, T_ALUNO.NOME, T_ALUNO.SEXO, T_ALUNO.DT_NASC, T_ALUNO.ID_ESCOLA, T_ESCOLAS.NOME_ESCOLA " & _
                        " FROM T_ALUNO, T_ESCOLAS WHERE T_ALUNO.ID_ESCOLA = T_ESCOLAS.ID_ESCOLA ORDER BY T_ALUNO.ID_ALUNO "
        Me.nGrid.SetupDataGridView(Me, gridOpcao, Me.PreencherLista(), 6, True, True)
        Me.nGrid.preencherGrid()
        Me.codNomeColuna = "ID_ALUNO"
    End Sub

End Class
