''' <summary>
''' Base of the register forms: the subclass puts its fields in GroupBoxDados and overrides the
''' hooks; the buttons make a new record, save, delete and search the records listed in gridOpcao.
''' </summary>
Public Class frmCadastro

    Public Enum eAcao
        INSERIR
        ALTERAR
    End Enum

    Protected nGrid As cGrid
    Protected acao As eAcao
    Protected pQueryInsert As New cBancoDados.TQuery
    Protected pQueryDelete As New cBancoDados.TQuery
    ''' <summary>Name of the record's code column, set by the subclass.</summary>
    Protected codNomeColuna As String

    ''' <summary>
    ''' Selects the combo's item (cNumeroDescricao3) whose numero is id.
    ''' </summary>
    Protected Sub LocalizarNaComboDescricao3(ByVal id As Integer, ByVal combo As ComboBox)
        For Each item As cNumeroDescricao3 In combo.Items
            If CStr(item.numero) = CStr(id) Then
                combo.SelectedItem = item
                Exit For
            End If
        Next
    End Sub

    ''' <summary>Fills the fields from the grid's current row.</summary>
    Protected Overridable Sub AtualizarCampos()
    End Sub

    ''' <summary>Reloads the grid.</summary>
    Protected Overridable Sub Atualiza()
    End Sub

    Protected Overridable Sub Pesquisa()
    End Sub

    Protected Overridable Sub PreencherSQL()
    End Sub

    ''' <summary>Prepares pQueryInsert, which the base then runs.</summary>
    Protected Overridable Sub DoInsert(ByVal ncodTransacao As String)
    End Sub

    ''' <summary>Answers whether a new record may be saved.</summary>
    Public Overridable Function BeforeInsert() As Boolean
        Return True
    End Function

    ''' <summary>Answers whether a changed record may be saved.</summary>
    Public Overridable Function BeforeUpdate() As Boolean
        Return True
    End Function

    Public Overridable Sub Bloquear(ByVal nBoolean As Boolean)
    End Sub

    ''' <summary>Deletes the record shown; a change deletes it before inserting it again.</summary>
    Protected Overridable Sub DoDelete()
    End Sub

    Private Sub gridOpcao_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles gridOpcao.CellClick
        If e.RowIndex < 0 Then Exit Sub
        AtualizarCampos()
        acao = eAcao.ALTERAR
    End Sub

    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        acao = eAcao.INSERIR
        Bloquear(True)
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        If acao = eAcao.INSERIR Then
            If Not BeforeInsert() Then Exit Sub
        ElseIf Not BeforeUpdate() Then
            Exit Sub
        End If
        Try
            cBancoDados.TDatabase.StartTransaction()
            If acao = eAcao.ALTERAR Then DoDelete()
            DoInsert("")
            pQueryInsert.ExecSQL()
            cBancoDados.TDatabase.Commit()
            Atualiza()
            If acao = eAcao.INSERIR Then
                Main.Msg.msgInformation(mMensagem.cMSG_01)
            Else
                Main.Msg.msgInformation(mMensagem.cMSG_04)
            End If
        Catch ex As Exception
            cBancoDados.TDatabase.Rollback()
            Main.Msg.msgErro(mMensagem.cMSG_06)
        End Try
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        If Not Main.Msg.msgConfirma(mMensagem.cMSG_05, False) Then Exit Sub
        Try
            cBancoDados.TDatabase.StartTransaction()
            DoDelete()
            cBancoDados.TDatabase.Commit()
            Atualiza()
            Main.Msg.msgInformation(mMensagem.cMSG_03)
        Catch ex As Exception
            cBancoDados.TDatabase.Rollback()
            Main.Msg.msgErro(mMensagem.cMSG_06)
        End Try
    End Sub

    Private Sub btnPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesquisar.Click
        Pesquisa()
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class
