' Maintains class records in T_TURMA, each tied to a school in T_ESCOLAS, by overriding hooks of
' its base form. FazerGrid fills gridOpcao from a join of the two tables, and AtualizarCampos
' copies the current row into lblNumero, txtNome and the school combo. BeforeInsert and
' BeforeUpdate validate, DoInsert loads parameters into pQueryInsert, and DoDelete fills and runs
' pQueryDelete. sqlEscola fills the school combo using the codes in mFiltro. Both Load handlers
' run on the same event, so FazerGrid runs twice when the form opens.
Imports cBancoDados
Imports System.Data.SqlClient
Imports System.Data.Common
Public Class frmTurma

    'objtos para listar dados
    Private nPesquisa As cPesquisa
    Private queryBairro As New cBancoDados.TQuery
    Private queryMunic As New cBancoDados.TQuery
    Private queryUF As New cBancoDados.TQuery
    ''' <summary>
    ''' Shared by every sqlEscola call; SQL_Clear resets its text before each new query.
    ''' </summary>
    Private queryEscola As New cBancoDados.TQuery
    Private queryAluno As New cBancoDados.TQuery
    Private queryTurma As New cBancoDados.TQuery
    Private nUF As String
    Private nMunic As String
    Private nBairro As String
    Private ExecutaNaprimeiraVez As Boolean = False
    ''' <summary>
    ''' Catches only failures outside sqlEscola, because sqlEscola reports its own errors and does
    ''' not rethrow.
    ''' </summary>
    Private Sub CarregaSQLS()
        Try
            'carrega escolas
            sqlEscola()

        Catch ex As Exception
            Main.Msg.msgErro("carregaSQLs!")
        End Try
    End Sub
    Private Sub frmTurma_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' True only while the first load runs; it stays True, with the error shown, if FazerGrid
            ' or CarregaSQLS throws.
            ExecutaNaprimeiraVez = True

            'carrega grid
            Me.FazerGrid()
            Me.CarregaSQLS()

            ExecutaNaprimeiraVez = False
        Catch ex As Exception
            Main.Msg.msgErro("Erro: load!")
        End Try
    End Sub
    ''' <summary>
    ''' An empty filter code is replaced by "1 = 1" so the AND chain stays valid; with codUF "35"
    ''' and the others empty the query becomes "WHERE COD_UF = 35 AND 1 = 1 and 1 = 1 order by
    ''' NOME_ESCOLA". A non-numeric code makes CInt throw, and the catch reports it.
    ''' </summary>
    Private Sub sqlEscola()
        Try
            'carrega escolas
            With queryEscola
                .SQL_Clear()
                .SQL_Add("  SELECT ID_ESCOLA, COD_UF, COD_MUNIC, COD_BAIRRO, NOME_ESCOLA, ENDERECO, NUMERO  FROM T_ESCOLAS ")
                .SQL_Add(" WHERE ")
                If mFiltro.codUF <> "" Then
                    .SQL_Add("  COD_UF = ")
                    .SQL_Add(CInt(mFiltro.codUF))
                    .SQL_Add(" AND ")
                Else
                    .SQL_Add(" 1 = 1 and ")
                End If
                If mFiltro.codMunicipio <> "" Then
                    .SQL_Add("  COD_MUNIC = ")
                    .SQL_Add(CInt(mFiltro.codMunicipio))
                    .SQL_Add(" AND ")
                Else
                    .SQL_Add(" 1 = 1 and ")
                End If
                If mFiltro.codBairro <> "" Then
                    .SQL_Add(" COD_BAIRRO = ")
                    .SQL_Add(CInt(mFiltro.codBairro))
                Else
                    .SQL_Add(" 1 = 1 ")
                End If
                .SQL_Add(" order by NOME_ESCOLA ")
                .Open()
                cmbEscola.Items.Clear()
                cmbEscola.Items.Add(New cNumeroDescricao3("", "(TODOS)", ""))
                Do While Not .Eof And Not .IsEmpty
                    cmbEscola.Items.Add(New cNumeroDescricao3(.FieldByName("ID_ESCOLA").AsString, .FieldByName("NOME_ESCOLA").AsString, .FieldByName("ENDERECO").AsString & " " & .FieldByName("NUMERO").AsString))
                    .Next()
                Loop
                If Not .IsEmpty Then
                    cmbEscola.SelectedIndex = 0
                End If
            End With
        Catch ex As Exception
            Main.Msg.msgErro("Erro: sqlEscola!")
        End Try
    End Sub

    '===============================================================================================================
    '========================================================================================================
    '===============================================================================================================

#Region " frmCadastro_AtualizarCampos "
    ''' <summary>
    ''' Cells are read by the column names defined in PreencherLista; the ID_ESCOLA column has width
    ''' 0 but its value still selects the matching school entry in the combo.
    ''' </summary>
    Protected Overrides Sub AtualizarCampos()
        If gridOpcao.RowCount > 0 Then
            Me.lblNumero.Text = gridOpcao.CurrentRow.Cells("ID_TURMA").Value
            Me.txtNome.Text = gridOpcao.CurrentRow.Cells("NOME_TURMA").Value
            LocalizarNaComboDescricao3(CInt(gridOpcao.CurrentRow.Cells("ID_ESCOLA").Value), cmbEscola)
        End If
    End Sub

#End Region

#Region " frmCadastro_Atualiza "
    Protected Overrides Sub Atualiza()
        Me.FazerGrid()
    End Sub
#End Region

#Region " frmCadastro_Pesquisa "
    ''' <summary>
    ''' The fixed filter joins T_TURMA to T_ESCOLAS so each class found carries its school name. The
    ''' three AdicionaCampos calls set each searchable field's label, column and width.
    ''' </summary>
    Protected Overrides Sub Pesquisa()

        Me.nPesquisa = New cPesquisa

        '*Filtro Fixo para a consulta acompanha no campo a palavra AND
        nPesquisa.pFiltros = " (T_TURMA.ID_ESCOLA = T_ESCOLAS.ID_ESCOLA) "
        nPesquisa.pTabelas = " T_TURMA, T_ESCOLAS "
        nPesquisa.pColunas = "T_TURMA.ID_TURMA"
        nPesquisa.pColunas = "T_TURMA.NOME_TURMA"
        nPesquisa.pColunas = "T_TURMA.ID_ESCOLA"
        nPesquisa.pColunas = "T_ESCOLAS.NOME_ESCOLA"

        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'DESCRIÇÃO DOS CAMPOS para a PESQUISA
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        nPesquisa.AdicionaCampos("NUMERO", "T_TURMA.ID_TURMA", 100, cPesquisa.eOpcao.numero, True, True, False)

        nPesquisa.AdicionaCampos("NOME", "T_TURMA.NOME_TURMA", 100, cPesquisa.eOpcao.letra, True, True, False)

        nPesquisa.AdicionaCampos("ESCOLA", "T_ESCOLAS.NOME_ESCOLA", 290, cPesquisa.eOpcao.letra, True, True, False)

        nPesquisa.criar()

        ' The grid is rebuilt only when cancelado is "1". It then uses the SQL produced by
        ' montaSql and the same column layout as FazerGrid.
        If mAplicacao.cancelado = "1" Then 'Se Parametro cancelado for verdadeiro não faz a pesquisa

            Dim nGrid As cGrid = New cGrid

            nPesquisa.montaSql()


            nGrid.TempSQL = nPesquisa.fTexto

            nGrid.SetupDataGridView(Me, gridOpcao, Me.PreencherLista(), 4, True, True)

            nGrid.preencherGrid()

        End If

    End Sub
#End Region

#Region " frmCadastro_PreencherSQL "
    ''' <summary>
    ''' Starts from the join query and narrows it by mVariavel.nEscola, then optionally by
    ''' mFiltro.INICIO_ESCOLA.
    ''' </summary>
    Protected Overrides Sub PreencherSQL()
        Try

            Dim nSQL As String

            nSQL = "  SELECT T_TURMA.ID_TURMA, T_TURMA.ID_ESCOLA, T_TURMA.NOME_TURMA " & _
                       " FROM T_TURMA, T_ESCOLAS WHERE T_TURMA.ID_ESCOLA = T_ESCOLAS.ID_ESCOLA  "
            ''*****************************************************************
            If mVariavel.nEscola <> "" Then

                ' For example, nEscola "3" with INICIO_ESCOLA empty ends as "... AND
                ' T_TURMA.ID_ESCOLA = 3 ORDER BY T_TURMA.ID_TURMA".
                nSQL = nSQL + " AND T_TURMA.ID_ESCOLA = " & mVariavel.nEscola
                If mFiltro.INICIO_ESCOLA <> "" Then

                    nSQL = nSQL + " AND T_ESCOLAS.ID_ESCOLA = " & mFiltro.INICIO_ESCOLA
                End If
            Else

                nSQL = nSQL + " WHERE (1 = 0) "
                If mFiltro.INICIO_ESCOLA <> "" Then

                    nSQL = nSQL + " AND T_ESCOLAS.ID_ESCOLA = " & mFiltro.INICIO_ESCOLA
                End If

            End If

            '*****************************************************************
            nSQL = nSQL + " ORDER BY T_TURMA.ID_TURMA "

        Catch ex As Exception
        End Try

    End Sub
#End Region

#Region " frmCadastro_DoInsert "
    ''' <summary>
    ''' Only prepares pQueryInsert's statement and parameters; nothing is executed in this method.
    ''' </summary>
    Protected Overrides Sub DoInsert(ByVal ncodTransacao As String)

        Try

            Dim nFunc As New TFuncoes

            With pQueryInsert

                .SQL_Clear()

                .SQL_Add("INSERT INTO T_TURMA (ID_TURMA, ID_ESCOLA, NOME_TURMA) VALUES" _
                    & " (@ID_TURMA, @ID_ESCOLA, @NOME_TURMA) ")


                ' Clearing first drops parameters left from an earlier call before the three new
                ' ones are added.
                .Parameters_Clear()
                ' A new id comes from GeraId only when inserting; otherwise the id already shown
                ' in lblNumero is written back.
                If Me.acao = eAcao.INSERIR Then
                    .Parameter_Add("@ID_TURMA", nFunc.GeraId("T_TURMA", "ID_TURMA", ""))
                Else
                    .Parameter_Add("@ID_TURMA", Me.lblNumero.Text)
                End If
                ' With no combo selection, DirectCast yields Nothing and reading numero throws,
                ' which the catch reports.
                .Parameter_Add("@ID_ESCOLA", DirectCast(cmbEscola.SelectedItem, cNumeroDescricao3).numero)
                .Parameter_Add("@NOME_TURMA", Me.txtNome.Text)

            End With

        Catch ex As Exception
            Main.Msg.msgErro("Erro: DoInsertAlimento!")
        End Try

    End Sub
#End Region

#Region " frmCadastro_BeforeInsert "
    Public Overrides Function BeforeInsert() As Boolean

        Try


            If txtNome.Text = "" Then

                Main.Msg.msgInformation("Nome obrigatório!")

                Return False

            End If
            '
            If cmbEscola.SelectedIndex < 1 Then
                Main.Msg.msgInformation("Item 1 obrigatória!")
                Return False
            End If


            Return True

        Catch ex As Exception
        End Try

    End Function
#End Region

#Region " frmCadastro_BeforeUpdate "
    ''' <summary>
    ''' Same checks as BeforeInsert but without a Try, so exceptions reach the caller.
    ''' </summary>
    Public Overrides Function BeforeUpdate() As Boolean

        If txtNome.Text = "" Then

            Main.Msg.msgInformation("Nome obrigatório!")

            Return False

        End If
        '
        If cmbEscola.SelectedIndex < 1 Then
            Main.Msg.msgInformation("Item 1 obrigatória!")
            Return False
        End If

        Return True

    End Function
#End Region

#Region " PreencherLista "
    ''' <summary>
    ''' Maps each grid column to "header/width"; keys must match the column names selected in
    ''' FazerGrid and Pesquisa, and ID_ESCOLA gets width 0.
    ''' </summary>
    Private Function PreencherLista() As Dictionary(Of String, String)

        Dim nLista = New Dictionary(Of String, String)

        nLista.Add("ID_TURMA", "Numero/80")
        nLista.Add("NOME_TURMA", "Nome/100")
        nLista.Add("ID_ESCOLA", "codigo Escola/0")
        nLista.Add("NOME_ESCOLA", "Escola/300")

        Return nLista

    End Function
#End Region

#Region " Bloquear "
    ''' <summary>
    ''' Only txtNome is toggled; the school combo stays as it is.
    ''' </summary>
    Public Overrides Sub Bloquear(ByVal nBoolean As Boolean)

        Me.txtNome.Enabled = nBoolean 'nboolean = true ou false

    End Sub
#End Region

#Region " frmCadastro_DoDelete "
    ''' <summary>
    ''' An empty lblNumero shows a message, and the later delete block is skipped too because it
    ''' checks the same text.
    ''' </summary>
    Protected Overrides Sub DoDelete()

        Try

            Dim nQuery As New TQuery

            '----------------------------------------------------------
            ' Verifica alunos vinculados
            '----------------------------------------------------------
            If lblNumero.Text = "" Then

                Main.Msg.msgInformation("Número obrigatório!")

            Else

                With nQuery

                    .SQL_Clear()
                    .SQL_Add("  SELECT ID_ALUNO, NOME, SEXO, DT_NASC " _
                        & " FROM T_ALUNO ")
                    ' Compares T_ALUNO.ID_ESCOLA with the class number held in lblNumero.
                    .SQL_Add(" WHERE ID_ESCOLA = " & CInt(lblNumero.Text))

                    .Open()

                    ' When any row is found, pQueryDelete runs with WHERE (1 = 0), which matches
                    ' no rows, and Exit Sub leaves the class in place.
                    If Not .IsEmpty Then

                        Main.Msg.msgInformation("Antes de deletar esse item1, você deve deletar os item2 e seus Entrevistados !")

                        With pQueryDelete

                            .SQL_Clear()
                            .SQL_Add(" DELETE FROM T_ESCOLAS ")
                            .SQL_Add(" WHERE ")
                            .SQL_Add(" (1 = 0) ")

                            .ExecSQL()

                        End With

                        Exit Sub

                    End If

                End With

            End If

            '----------------------------------------------------------
            ' DELETE FROM T_TURMA
            '----------------------------------------------------------
            If Me.lblNumero.Text <> "" Then

                With pQueryDelete

                    .SQL_Clear()
                    .SQL_Add(" DELETE FROM T_TURMA ")
                    .SQL_Add(" WHERE ")
                    ' Reached only when the check above found no rows. A non-numeric lblNumero
                    ' makes CInt throw, and the catch shows the delete error.
                    .SQL_Add(" ID_TURMA = " & CInt(lblNumero.Text))

                    .ExecSQL()

                End With

            End If


        Catch ex As Exception

            Main.Msg.msgErro("Erro: Delete!")

        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Runs on the same Load event as frmTurma_Load, so the grid is filled again here and nPesquisa
    ''' is replaced by a fresh instance.
    ''' </summary>
    Private Sub frmTurma_Load_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.FazerGrid()
        Me.nPesquisa = New cPesquisa
    End Sub
    ''' <summary>
    ''' Uses mFiltro.nSQLbutao instead of the default join whenever it is not empty; only in that
    ''' case are the fields refreshed from the grid's current row.
    ''' </summary>
    Public Sub FazerGrid()
        Me.nGrid = New cGrid
        If mFiltro.nSQLbutao = "" Then
            Me.nGrid.TempSQL = "  SELECT T_TURMA.ID_TURMA, T_TURMA.ID_ESCOLA, T_TURMA.NOME_TURMA, T_ESCOLAS.NOME_ESCOLA " & _
                            " FROM T_TURMA, T_ESCOLAS WHERE T_TURMA.ID_ESCOLA = T_ESCOLAS.ID_ESCOLA  "

        Else
            Me.nGrid.TempSQL = mFiltro.nSQLbutao
        End If

        Me.nGrid.SetupDataGridView(Me, gridOpcao, Me.PreencherLista(), 4, True, True)
        Me.nGrid.preencherGrid()
        If Not mFiltro.nSQLbutao = "" Then
            AtualizarCampos()
        End If
        Me.codNomeColuna = "TRANSACAO"
    End Sub

End Class
