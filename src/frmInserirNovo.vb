' A form for registering a new food: on load it reads unit types and preparation methods from the
' database and creates one checkbox per row in pnlMedida and pnlPreparo. Unit checkboxes are
' coloured by their group, and the cb1–cb12 group boxes check or uncheck a whole group at once.
' When the user saves, the food row is inserted first with a generated ID, kept in
' CodAlimentoNovo. Then one association row is inserted for each checked preparation and each
' checked unit, all inside one transaction. The fTop/fLeft layout cursor and myCheck are shared by
' both loaders, so the order of calls matters.
Imports cBancoDados
Public Class frmInserirNovo
    Inherits SistemaRecordatorio.frmModeloForm
    ''' <summary>
    ''' Layout cursor for the generated checkboxes: fTop and fLeft are the next position, and
    ''' fHeight and fwidth are the row step and column step.
    ''' </summary>
    Public fTop As Integer = 1
    Public fLeft As Integer = 1
    Public fwidth As Integer = 200
    Public fHeight As Integer = 16
    Public fQuery As New TQuery
    Public fQueryAssociacao As New TQuery
    Public fQueryInsereAlimento As New TQuery
    Public fQueryInserePreparacao As New TQuery
    Public fQueryInsereTipoUnidade As New TQuery
    Public fQueryPreparo As New TQuery
    Public fQueryAssociacaoPreparo As New TQuery
    ''' <summary>
    ''' Holds only the checkbox created most recently; each one gets its Click handler through
    ''' AddHandler rather than through this WithEvents field.
    ''' </summary>
    Public WithEvents myCheck As CheckBox
    ''' <summary>
    ''' Set by insereAlimento and read by both association inserts, so the food row must be inserted
    ''' before any association row.
    ''' </summary>
    Public CodAlimentoNovo As String = 0
    ''' <summary>
    ''' Adds a unit checkbox to pnlMedida whose Tag carries the unit ID. Its colour comes from the
    ''' first two characters of the text, which is built as "GRUPO - NOME". Group 3 gives "3 " and
    ''' takes cb3's colour, and group 10 gives "10". Any exception is swallowed, so a failed
    ''' checkbox is simply left out.
    ''' </summary>
    Protected Sub criacaoCheck(ByVal ntop As Integer, ByVal nLeft As Integer, ByVal nHeight As Integer, ByVal nWidth As Integer, ByVal nText As String, ByVal ni As String, ByVal nBoolean As Boolean)
        Try
            myCheck = New CheckBox
            AddHandler myCheck.Click, AddressOf myCheck_Click
            pnlMedida.Controls.Add(myCheck)
            myCheck.Left = nLeft
            myCheck.Top = ntop
            myCheck.Height = nHeight
            myCheck.Width = nWidth
            myCheck.Text = nText
            myCheck.Tag = ni
            myCheck.Checked = nBoolean
            Dim vGrupo As String = Mid(nText, 1, 2)
            If vGrupo = "" Then
            ElseIf vGrupo = "1 " Then
                myCheck.BackColor = cb1.BackColor
            ElseIf vGrupo = "2 " Then
                myCheck.BackColor = cb2.BackColor
            ElseIf vGrupo = "3 " Then
                myCheck.BackColor = cb3.BackColor
            ElseIf vGrupo = "4 " Then
                myCheck.BackColor = cb4.BackColor
            ElseIf vGrupo = "5 " Then
                myCheck.BackColor = cb5.BackColor
            ElseIf vGrupo = "6 " Then
                myCheck.BackColor = cb6.BackColor
            ElseIf vGrupo = "7 " Then
                myCheck.BackColor = cb7.BackColor
            ElseIf vGrupo = "8 " Then
                myCheck.BackColor = cb8.BackColor
            ElseIf vGrupo = "9 " Then
                myCheck.BackColor = cb9.BackColor
            ElseIf vGrupo = "10" Or vGrupo = "99" Then
                myCheck.BackColor = cb10.BackColor
            ElseIf vGrupo = "11" Then
                myCheck.BackColor = cb11.BackColor
            ElseIf vGrupo = "12" Then
                myCheck.BackColor = cb12.BackColor
            Else
                myCheck.BackColor = cb12.BackColor
            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Does the same as criacaoCheck for pnlPreparo, but with no group colouring.
    ''' </summary>
    Protected Sub criacaoCheckPreparo(ByVal ntop As Integer, ByVal nLeft As Integer, ByVal nHeight As Integer, ByVal nWidth As Integer, ByVal nText As String, ByVal ni As String, ByVal nBoolean As Boolean)
        Try
            myCheck = New CheckBox
            AddHandler myCheck.Click, AddressOf myCheck_Click
            pnlPreparo.Controls.Add(myCheck)
            myCheck.Left = nLeft
            myCheck.Top = ntop
            myCheck.Height = nHeight
            myCheck.Width = nWidth
            myCheck.Text = nText
            myCheck.Tag = ni
            myCheck.Checked = nBoolean
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Runs for every generated checkbox in either panel. It disables and greys out each TextBox in
    ''' pnlMedida whose Tag equals the clicked checkbox's Tag. Nothing here re-enables them when the
    ''' box is unchecked.
    ''' </summary>
    Public Sub myCheck_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            For vObj As Integer = 0 To pnlMedida.Controls.Count - 1
                If TypeOf (pnlMedida.Controls(vObj)) Is TextBox Then
                    If DirectCast(pnlMedida.Controls(vObj), TextBox).Tag = DirectCast(sender, CheckBox).Tag Then
                        DirectCast(pnlMedida.Controls(vObj), TextBox).Enabled = False
                        DirectCast(pnlMedida.Controls(vObj), TextBox).BackColor = Color.Gainsboro
                    End If
                End If
            Next

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns True as soon as any checkbox in pnlMedida is disabled. On an exception it falls
    ''' through and returns the default False.
    ''' </summary>
    Protected Function VerificaHabilitaCheck() As Boolean
        Dim vObj As Integer
        Try
            For vObj = 0 To pnlMedida.Controls.Count - 1
                If TypeOf (pnlMedida.Controls(vObj)) Is CheckBox Then
                    If (DirectCast(pnlMedida.Controls(vObj), CheckBox).Enabled = False) Then
                        Return True
                    End If
                End If
            Next
            Return False
        Catch ex As Exception
        End Try
    End Function
    Public Sub QueryInicio()
        Dim vContador As Integer = 0, vGrupo, vId, vText As String
        Try
            With fQuery
                .SQL_Clear()
                ' ORDER BY GRUPO keeps each group's checkboxes next to each other, so each colour
                ' shows as a block.
                .SQL_Add(" SELECT ID, NOME, GRUPO FROM T_TIPOUNIDADE WHERE (ID IN (78, 5, 18, 19, 70, 22, 50, 64, 11, 6, 7, 8, 29, 62, 28, 58, 30, 33, 74, 34, 35, 36, 37, 3, 38, 39, 53, 40, 54, 42, 43, 44, 75, 76, 49, 9, 56, 77, 1, 23, 14, 12, 2, 10, 4, 16, 27, 17, 26, 15, 51, 20, 21, 25, 13, 99, 24, 52, 31,32,41,45,61,47,48,55,59)) ORDER BY GRUPO, NOME ")
                .Open()
                ' The IsEmpty test ends the loop at once when the query returns no rows.
                While (Not .Eof And Not .IsEmpty)
                    vContador = vContador + 1
                    vId = .FieldByName("ID").AsString
                    vText = .FieldByName("NOME").AsString
                    vGrupo = .FieldByName("GRUPO").AsString
                    criacaoCheck(fTop, fLeft, fHeight, fwidth, vGrupo + " - " + vText, vId, False)
                    .Next()
                    fTop += fHeight
                    ' Starts a new column after every 27 checkboxes. The first column runs from
                    ' top 1 in steps of 16, and the 28th box goes to top 1, left 201.
                    If vContador Mod 27 = 0 Then
                        fTop = 1
                        fLeft = fLeft + fwidth
                    End If
                End While
            End With
            MarcaCheck(True)

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Resets the shared layout cursor before laying out preparations, because QueryInicio has left
    ''' it at the last unit position. The preparation panel wraps to a new column every 5 rows.
    ''' </summary>
    Public Sub QueryInicioPreparo()
        Dim vContador As Integer = 0, vId, vText, vID_Final As String
        Try
            vID_Final = "99"
            fTop = 1
            fLeft = 1
            With fQuery
                .SQL_Clear()
                .SQL_Add(" SELECT ID, NOME FROM T_PREPARACAO WHERE (ID NOT IN (5,0)) ")
                .Open()
                While (Not .Eof And Not .IsEmpty)
                    vContador = vContador + 1
                    vId = .FieldByName("ID").AsString
                    vText = .FieldByName("NOME").AsString
                    ' ID 999 is shown with the label "99", but the Tag keeps the real ID, so "999"
                    ' is what gets saved.
                    If vId = "999" Then
                        vID_Final = "99"
                    Else
                        vID_Final = vId
                    End If
                    criacaoCheckPreparo(fTop, fLeft, fHeight, fwidth, vID_Final + " - " + vText, vId, False)
                    .Next()
                    fTop += fHeight
                    If vContador Mod 5 = 0 Then
                        fTop = 1
                        fLeft = fLeft + fwidth
                    End If
                End While
            End With
            MarcaCheckpreparo(True)
        Catch ex As Exception
        End Try
    End Sub
    Protected Sub MarcaCheck(ByVal nBoolean As Boolean)
    End Sub
    Protected Sub MarcaCheckpreparo(ByVal nBoolean As Boolean)
    End Sub
    ''' <summary>
    ''' The two loaders must run in this order, because QueryInicioPreparo resets the cursor that
    ''' QueryInicio advanced. The food name box is then prefilled from mFiltro.
    ''' </summary>
    Private Sub frmInserirNovo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            QueryInicio()
            QueryInicioPreparo()
            txtAlimento.Text = mFiltro.NomeAlimento
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all twelve group boxes. Each unit checkbox's group is read from the first
    ''' two characters of its text, trimmed and padded to two digits, then compared with the
    ''' sender's Tag. For example, "5 - X" gives "5", then "05", so it matches a sender tagged "05".
    ''' The box is then set from cb5.Checked.
    ''' </summary>
    Private Sub cb1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb4.CheckedChanged, cb8.CheckedChanged, cb7.CheckedChanged, cb6.CheckedChanged, cb5.CheckedChanged, cb10.CheckedChanged, cb11.CheckedChanged, cb12.CheckedChanged, cb2.CheckedChanged, cb3.CheckedChanged, cb9.CheckedChanged, cb1.CheckedChanged
        Try
            Dim vId As Integer, vGrupo As String
            For vObj As Integer = 0 To pnlMedida.Controls.Count - 1
                If TypeOf (pnlMedida.Controls(vObj)) Is CheckBox Then
                    vGrupo = Trim(Mid(DirectCast(pnlMedida.Controls(vObj), CheckBox).Text, 1, 2))
                    If vGrupo.Length = 1 Then
                        vGrupo = "0" + vGrupo
                    End If
                    If vGrupo = DirectCast(sender, CheckBox).Tag Then
                        ' vId is an Integer, and the comparisons with "1", "2" and so on are
                        ' numeric through late binding. Group 99 follows cb10.
                        vId = CInt(Mid(DirectCast(pnlMedida.Controls(vObj), CheckBox).Text, 1, 2))
                        If vId = "1" Then
                            ' Setting Checked in code raises CheckedChanged, not Click, so
                            ' myCheck_Click does not run for these boxes.
                            DirectCast(pnlMedida.Controls(vObj), CheckBox).Checked = cb1.Checked
                        ElseIf vId = "2" Then
                            DirectCast(pnlMedida.Controls(vObj), CheckBox).Checked = cb2.Checked
                        ElseIf vId = "3" Then
                            DirectCast(pnlMedida.Controls(vObj), CheckBox).Checked = cb3.Checked
                        ElseIf vId = "4" Then
                            DirectCast(pnlMedida.Controls(vObj), CheckBox).Checked = cb4.Checked
                        ElseIf vId = "5" Then
                            DirectCast(pnlMedida.Controls(vObj), CheckBox).Checked = cb5.Checked
                        ElseIf vId = "6" Then
                            DirectCast(pnlMedida.Controls(vObj), CheckBox).Checked = cb6.Checked
                        ElseIf vId = "7" Then
                            DirectCast(pnlMedida.Controls(vObj), CheckBox).Checked = cb7.Checked
                        ElseIf vId = "8" Then
                            DirectCast(pnlMedida.Controls(vObj), CheckBox).Checked = cb8.Checked
                        ElseIf vId = "9" Then
                            DirectCast(pnlMedida.Controls(vObj), CheckBox).Checked = cb9.Checked
                        ElseIf vId = "10" Or vId = "99" Then
                            DirectCast(pnlMedida.Controls(vObj), CheckBox).Checked = cb10.Checked
                        ElseIf vId = "11" Then
                            DirectCast(pnlMedida.Controls(vObj), CheckBox).Checked = cb11.Checked
                        ElseIf vId = "12" Then
                            DirectCast(pnlMedida.Controls(vObj), CheckBox).Checked = cb12.Checked
                        End If

                    End If
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The new ID comes from TFuncoes.GeraId and is stored in CodAlimentoNovo for the association
    ''' inserts; CODALIMENTO is always "1". The exception is re-thrown so that Salvar can roll back.
    ''' </summary>
    Public Sub insereAlimento()
        Dim vFuncao As TFuncoes
        Try
            vFuncao = New TFuncoes
            CodAlimentoNovo = vFuncao.GeraId("T_ALIMENTO", "ID", "")
            With fQueryInsereAlimento
                .SQL_Clear()
                .SQL_Add(" INSERT INTO T_ALIMENTO (ID, NOME, CODALIMENTO) VALUES (@ID, @NOME, @CODALIMENTO)")
                .Parameters_Clear()
                .Parameter_Add("@ID", CodAlimentoNovo)
                .Parameter_Add("@NOME", txtAlimento.Text)
                .Parameter_Add("@CODALIMENTO", "1")
                .ExecSQL()
            End With
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one T_ALIMENTO_TIPOUNIDADE row linking the current CodAlimentoNovo to the unit ID
    ''' taken from a checkbox Tag. It re-throws on failure.
    ''' </summary>
    Public Sub insereAlimentoTipounidade(pTag As String)
        Try
            With fQueryInsereTipoUnidade
                .SQL_Clear()
                .SQL_Add(" INSERT INTO T_ALIMENTO_TIPOUNIDADE (ALIMENTO_ID, TIPO_UNIDADE_ID) VALUES (@ALIMENTO_ID, @TIPO_UNIDADE_ID)")
                .Parameters_Clear()
                .Parameter_Add("@ALIMENTO_ID", CodAlimentoNovo)
                .Parameter_Add("@TIPO_UNIDADE_ID", pTag)
                .ExecSQL()
            End With
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one T_ALIMENTO_PREPARACAO row for the current CodAlimentoNovo and a preparation ID
    ''' from a checkbox Tag. It re-throws on failure.
    ''' </summary>
    Public Sub insereAlimentoPreparacao(pTag As String)
        Try
            With fQueryInserePreparacao

                .SQL_Clear()
                .SQL_Add(" INSERT INTO T_ALIMENTO_PREPARACAO (ALIMENTO_ID, PREPARACAO_ID) VALUES (@ALIMENTO_ID, @PREPARACAO_ID)")
                .Parameters_Clear()
                .Parameter_Add("@ALIMENTO_ID", CodAlimentoNovo)
                .Parameter_Add("@PREPARACAO_ID", pTag)
                .ExecSQL()
            End With
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one association per checked box in pnlPreparo; the first failure stops the loop and
    ''' reaches Salvar.
    ''' </summary>
    Private Sub SalvarPreparacao()
        Try
            For vObj As Integer = 0 To pnlPreparo.Controls.Count - 1
                If TypeOf (pnlPreparo.Controls(vObj)) Is CheckBox Then
                    If DirectCast(pnlPreparo.Controls(vObj), CheckBox).Checked = True Then
                        insereAlimentoPreparacao(DirectCast(pnlPreparo.Controls(vObj), CheckBox).Tag)
                    End If
                End If
            Next
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one association per checked box in pnlMedida; the first failure stops the loop and
    ''' reaches Salvar.
    ''' </summary>
    Private Sub SalvarTipoUnidade()
        Try
            For vObj As Integer = 0 To pnlMedida.Controls.Count - 1
                If TypeOf (pnlMedida.Controls(vObj)) Is CheckBox Then
                    If DirectCast(pnlMedida.Controls(vObj), CheckBox).Checked = True Then
                        insereAlimentoTipounidade(DirectCast(pnlMedida.Controls(vObj), CheckBox).Tag)
                    End If
                End If
            Next
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Runs the food insert and both association loops in one transaction, so an error in any
    ''' insert rolls back all of them. The error is shown here and not passed on, so the caller
    ''' cannot tell success from failure.
    ''' </summary>
    Private Sub Salvar()
        Try
            TDatabase.StartTransaction()
            insereAlimento()
            SalvarPreparacao()
            SalvarTipoUnidade()
            TDatabase.Commit()
            Msg.msgInformation("Salvo com Sucesso!")
        Catch ex As Exception
            TDatabase.Rollback()
            Msg.msgErro("Erro: Operação não realizada")
        End Try
    End Sub
    ''' <summary>
    ''' Scans every box in pnlPreparo without stopping early and returns True if at least one is
    ''' checked. On an exception it returns the default False.
    ''' </summary>
    Private Function TemPreparacao() As Boolean
        Dim vTem As Boolean = False
        Try
            For vObj As Integer = 0 To pnlPreparo.Controls.Count - 1
                If TypeOf (pnlPreparo.Controls(vObj)) Is CheckBox Then
                    If DirectCast(pnlPreparo.Controls(vObj), CheckBox).Checked = True Then
                        vTem = True
                    End If
                End If
            Next
            Return vTem
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Does the same check as TemPreparacao for pnlMedida.
    ''' </summary>
    Private Function TemTipoUnidade() As Boolean
        Dim vTem As Boolean = False
        Try
            For vObj As Integer = 0 To pnlMedida.Controls.Count - 1
                If TypeOf (pnlMedida.Controls(vObj)) Is CheckBox Then
                    If DirectCast(pnlMedida.Controls(vObj), CheckBox).Checked = True Then
                        vTem = True
                    End If
                End If
            Next
            Return vTem
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Requires at least one preparation and at least one unit before saving. The form closes after
    ''' Salvar whether the save committed or rolled back.
    ''' </summary>
    Private Sub btnSalvaAlimento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvaAlimento.Click
        If TemPreparacao() = False Then
            Msg.msgInformation("É obrigátorio escolher a preparação")
            Exit Sub
        End If
        If TemTipoUnidade() = False Then
            Msg.msgInformation("É obrigátorio escolher a unidade")
            Exit Sub
        End If

        Salvar()
        Me.Close()
    End Sub
End Class
