' Fills the main form's food-dependent combo boxes and checks that the questionnaire's
' radio-button groups are answered. For a given food ID, PreencheAdicao4, PreencheAdicao5 and
' PreencheUnidade each clear one combo and rebuild it from a join of T_ALIMENTO with a link table.
' Each puts a placeholder entry first, so after a successful fill index 0 is a blank choice. Each
' keeps its own TQuery field, reused across calls. permitirPassartab walks the questions in order
' and stops at the first unanswered one, so the user sees one message per attempt.
Imports System.Data.SqlServerCe

Partial Public Class frmPrincipal
    Inherits SistemaRecordatorio.frmModeloForm

    ''' <summary>
    ''' Each combo has its own query object, kept on the form and reset with SQL_Clear on every
    ''' fill, so one fill's SQL never mixes with another's.
    ''' </summary>
    Private queryPratoUnidade As New cBancoDados.TQuery
    Private queryAdicao4 As New cBancoDados.TQuery
    Private queryAdicao5 As New cBancoDados.TQuery
    ''' <summary>
    ''' Read and cleared by cmbUnidade_SelectedIndexChanged; while True, the next selection change
    ''' is checked for a lost selection.
    ''' </summary>
    Private fechado As Boolean

#Region "Métodos"

    ''' <summary>
    ''' Lists the additions linked to food nID in cmbAdicao4, sorted by name, after a placeholder
    ''' with ID "0" and a single-space description.
    ''' </summary>
    Private Sub PreencheAdicao4(ByVal nID As Integer)
        ' Any failure in the query or the fill is caught and shown as a message, not rethrown, so
        ' the caller goes on with whatever the combo holds at that point, possibly only cleared.
        Try
            With Me.queryAdicao4
                .SQL_Clear()
                .SQL_Add(" SELECT DISTINCT AD.ID, AD.NOME FROM T_ALIMENTO A, T_ALIMENTO_ADICAO ALIAD, T_ADICAO AD " & _
                         " WHERE A.ID = ALIAD.ALIMENTO_ID AND  AD.ID = ALIAD.ADICAO_ID AND " & _
                         " ALIAD.ALIMENTO_ID  = ")
                ' The ID is appended as text: nID = 12 gives "... ALIAD.ALIMENTO_ID  = 12 ORDER BY
                ' AD.NOME ", so each SQL_Add piece must keep its leading or trailing spaces.
                .SQL_Add(CStr(nID))
                .SQL_Add(" ORDER BY AD.NOME ")
                .Open()
                Me.cmbAdicao4.Items.Clear()
                Me.cmbAdicao4.Items.Add(New cNumeroDescricao("0", " "))
                ' IsEmpty covers a result with no rows: the loop body never runs and the combo
                ' holds only the placeholder.
                While (Not .Eof) And (Not .IsEmpty)
                    Me.cmbAdicao4.Items.Add(New cNumeroDescricao(.FieldByName("ID").AsString, .FieldByName("NOME").AsString))
                    Me.cmbAdicao4.SelectedIndex = 0
                    .Next()
                End While
            End With

        Catch ex As Exception
            ' Muda nome da opção na qual deu erro
            Msg.msgErro("Erro: PreenchePreparacao!")
        End Try
    End Sub
    ''' <summary>
    ''' Same steps as PreencheAdicao4, but fills cmbAdicao5 through queryAdicao5; DISTINCT lists an
    ''' addition once even if the link table pairs it with the food more than once.
    ''' </summary>
    Private Sub PreencheAdicao5(ByVal nID As Integer)
        Try
            With Me.queryAdicao5
                .SQL_Clear()
                .SQL_Add(" SELECT DISTINCT AD.ID, AD.NOME FROM T_ALIMENTO A, T_ALIMENTO_ADICAO ALIAD, T_ADICAO AD " & _
                         " WHERE A.ID = ALIAD.ALIMENTO_ID AND  AD.ID = ALIAD.ADICAO_ID AND " & _
                         " ALIAD.ALIMENTO_ID  = ")
                .SQL_Add(CStr(nID))
                .SQL_Add(" ORDER BY AD.NOME ")
                .Open()
                Me.cmbAdicao5.Items.Clear()
                Me.cmbAdicao5.Items.Add(New cNumeroDescricao("0", " "))
                While (Not .Eof) And (Not .IsEmpty)
                    Me.cmbAdicao5.Items.Add(New cNumeroDescricao(.FieldByName("ID").AsString, .FieldByName("NOME").AsString))
                    Me.cmbAdicao5.SelectedIndex = 0
                    .Next()
                End While
            End With

        Catch ex As Exception
            ' Muda nome da opção na qual deu erro
            Msg.msgErro("Erro: PreenchePreparacao!")
        End Try
    End Sub
    ''' <summary>
    ''' Lists the unit types linked to food nID in cmbUnidade; each item carries ID, name and GRUPO.
    ''' Unlike the addition queries this one has no DISTINCT, so a unit linked twice appears twice.
    ''' </summary>
    Private Sub PreencheUnidade(ByVal nID As Integer)
        Try
            With Me.queryPratoUnidade
                .SQL_Clear()
                .SQL_Add(" SELECT T.ID, T.NOME,  T.GRUPO  FROM T_ALIMENTO A, T_ALIMENTO_TIPOUNIDADE ALITIP, T_TIPOUNIDADE T " & _
                         " WHERE A.ID = ALITIP.ALIMENTO_ID AND " & _
                         " T.ID = ALITIP.TIPO_UNIDADE_ID AND " & _
                         " ALITIP.ALIMENTO_ID  = ")
                .SQL_Add(CStr(nID))
                .SQL_Add(" ORDER BY T.NOME ")
                .Open()
                Me.cmbUnidade.Items.Clear()

                ' The placeholder is selected before the loop, so an empty result still leaves
                ' index 0 selected.
                Me.cmbUnidade.Items.Add(New cNumeroDescricao3(0, "", "0"))
                Me.cmbUnidade.SelectedIndex = 0

                While (Not .Eof) And (Not .IsEmpty)
                    Me.cmbUnidade.Items.Add(New cNumeroDescricao3(.FieldByName("ID").AsString, _
                                                                  .FieldByName("NOME").AsString, _
                                                                  .FieldByName("GRUPO").AsString))
                    Me.cmbUnidade.SelectedIndex = 0
                    .Next()
                End While
            End With

        Catch ex As Exception
            ' Muda nome da opção na qual deu erro
            Msg.msgErro("Erro: PreenchePreparacao!")
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Acts only on the first selection change after fechado becomes True: the flag is cleared at
    ''' once, and a selection of -1 is put back on the placeholder at index 0.
    ''' </summary>
    Private Sub cmbUnidade_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUnidade.SelectedIndexChanged
        If (Me.fechado = True) Then
            Me.fechado = False
            If (Me.cmbUnidade.SelectedIndex = -1) Then
                Me.cmbUnidade.SelectedIndex = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns True only when every required question has a checked option; otherwise it shows the
    ''' message for the first missing question, in form order, and returns False.
    ''' </summary>
    Private Function permitirPassartab() As Boolean

        '****************************************************************
        '1. Bebida
        If ((Me.rb0.Checked = False) And _
            (Me.rb1.Checked = False) And _
            (Me.rb2.Checked = False) And _
            (Me.rb3.Checked = False)) Then

            ' Question 1 needs one of rb0, rb1, rb2 or rb3 checked.
            Msg.msgInformation("A pergunta: '1. Bebida'. Não foi preenchida!")
            Return False
        End If

        '****************************************************************
        '2.Têm o hábito de adicionar sal ao prato de comida
        If ((Me.rb1_2.Checked = False) And _
            (Me.rb0_2.Checked = False)) Then

            Msg.msgInformation("A pergunta: '2.Têm o hábito de adicionar sal ao prato de comida'. Não foi preenchida!")
            Return False
        End If

        '****************************************************************
        '3.Utilizou nos últimos 30 dias
        '3.1
        If ((Me.rb1_3_G1.Checked = False) And _
            (Me.rb0_3_G1.Checked = False)) Then

            ' Each of the eight item-3 pairs is checked on its own, so the message names which
            ' option, 1 to 8, is unanswered.
            Msg.msgInformation("A pergunta: '3.Utilizou nos últimos 30 dias'(opção 1). Não foi preenchida!")
            Return False
        End If
        '3.2
        If ((Me.rb1_3_G2.Checked = False) And _
            (Me.rb0_3_G2.Checked = False)) Then

            Msg.msgInformation("A pergunta: '3.Utilizou nos últimos 30 dias'(opção 2). Não foi preenchida!")
            Return False
        End If
        '3.3
        If ((Me.rb1_3_G3.Checked = False) And _
            (Me.rb0_3_G3.Checked = False)) Then

            Msg.msgInformation("A pergunta: '3.Utilizou nos últimos 30 dias'(opção 3). Não foi preenchida!")
            Return False
        End If
        '3.4
        If ((Me.rb1_3_G4.Checked = False) And _
            (Me.rb0_3_G4.Checked = False)) Then

            Msg.msgInformation("A pergunta: '3.Utilizou nos últimos 30 dias'(opção 4). Não foi preenchida!")
            Return False
        End If
        '3.5
        If ((Me.rb1_3_G5.Checked = False) And _
            (Me.rb0_3_G5.Checked = False)) Then

            Msg.msgInformation("A pergunta: '3.Utilizou nos últimos 30 dias'(opção 5). Não foi preenchida!")
            Return False
        End If
        '3.6
        If ((Me.rb1_3_G6.Checked = False) And _
            (Me.rb0_3_G6.Checked = False)) Then

            Msg.msgInformation("A pergunta: '3.Utilizou nos últimos 30 dias'(opção 6). Não foi preenchida!")
            Return False
        End If
        '3.7
        If ((Me.rb1_3_G7.Checked = False) And _
            (Me.rb0_3_G7.Checked = False)) Then

            Msg.msgInformation("A pergunta: '3.Utilizou nos últimos 30 dias'(opção 7). Não foi preenchida!")
            Return False
        End If
        '3.8
        If ((Me.rb1_3_G8.Checked = False) And _
            (Me.rb0_3_G8.Checked = False)) Then

            Msg.msgInformation("A pergunta: '3.Utilizou nos últimos 30 dias'(opção 8). Não foi preenchida!")
            Return False
        End If

        '****************************************************************
        '4.Faz alguma dieta
        If ((Me.rb1_4.Checked = False) And _
            (Me.rb0_4.Checked = False)) Then

            ' Once this check passes, one of rb1_4 and rb0_4 is checked, which the group-5 checks
            ' below rely on.
            Msg.msgInformation("A pergunta: '4.Faz alguma dieta'. Não foi preenchida!")
            Return False
        End If

        '****************************************************************
        '5.Dieta para
        '5.1
        If ((Me.rb1_5_G1.Checked = False) And _
            (Me.rb0_5_G1.Checked = False) And _
            (Me.rb1_4.Checked = False)) Then

            ' Every group-5 check also requires rb1_4 to be unchecked before it can fail, so with
            ' rb1_4 checked all six are skipped. With rb0_4 checked instead, leaving both rb1_5_G1
            ' and rb0_5_G1 unchecked shows this message and returns False.
            Msg.msgInformation("A pergunta: '5.Dieta para'(opção 1). Não foi preenchida!")
            Return False
        End If
        '5.2
        If ((Me.rb1_5_G2.Checked = False) And _
            (Me.rb0_5_G2.Checked = False) And _
            (Me.rb1_4.Checked = False)) Then

            Msg.msgInformation("A pergunta: '5.Dieta para'(opção 2). Não foi preenchida!")
            Return False
        End If
        '5.3
        If ((Me.rb1_5_G3.Checked = False) And _
            (Me.rb0_5_G3.Checked = False) And _
            (Me.rb1_4.Checked = False)) Then

            Msg.msgInformation("A pergunta: '5.Dieta para'(opção 3). Não foi preenchida!")
            Return False
        End If
        '5.4
        If ((Me.rb1_5_G4.Checked = False) And _
            (Me.rb0_5_G4.Checked = False) And _
            (Me.rb1_4.Checked = False)) Then

            Msg.msgInformation("A pergunta: '5.Dieta para'(opção 4). Não foi preenchida!")
            Return False
        End If
        '5.5
        If ((Me.rb1_5_G5.Checked = False) And _
            (Me.rb0_5_G5.Checked = False) And _
            (Me.rb1_4.Checked = False)) Then

            Msg.msgInformation("A pergunta: '5.Dieta para'(opção 5). Não foi preenchida!")
            Return False
        End If
        '5.6
        If ((Me.rb1_5_G6.Checked = False) And _
            (Me.rb0_5_G6.Checked = False) And _
            (Me.rb1_4.Checked = False)) Then

            Msg.msgInformation("A pergunta: '5.Dieta para'(opção 6). Não foi preenchida!")
            Return False
        End If

        ' Reached only after every check above has passed.
        Return True

    End Function

End Class
