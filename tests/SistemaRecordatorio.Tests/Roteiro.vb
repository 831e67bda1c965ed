Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program as a user does: everything runs on one UI thread; while the program shows
''' its windows, a timer answers each message box (recording its text) and runs the scripted
''' steps, one at a time, on the window on top.
''' </summary>
Public Class Roteiro
    Public ReadOnly Mensagens As New List(Of String)
    ''' <summary>The answer to every Yes/No box.</summary>
    Public Confirmar As Boolean = True
    Private ReadOnly fPassos As New Queue(Of Action(Of Form))
    ''' <summary>The windows on which a step is still running (maybe behind a modal window it opened).</summary>
    Private ReadOnly fEmCurso As New List(Of Form)
    Private fErro As Exception

    Private Shared ReadOnly fFila As New BlockingCollection(Of Action)
    Private Shared fTela As Thread

    ''' <summary>Runs acao on the UI thread and waits for it.</summary>
    Public Shared Sub NaTela(ByVal acao As Action)
        SyncLock fFila
            If fTela Is Nothing Then
                fTela = New Thread(Sub()
                                       For Each item As Action In fFila.GetConsumingEnumerable()
                                           item()
                                       Next
                                   End Sub)
                fTela.SetApartmentState(ApartmentState.STA)
                fTela.IsBackground = True
                fTela.Start()
            End If
        End SyncLock
        Dim erro As Exception = Nothing
        Dim feito As New ManualResetEventSlim()
        fFila.Add(Sub()
                      Try
                          acao()
                      Catch ex As Exception
                          erro = ex
                      Finally
                          feito.Set()
                      End Try
                  End Sub)
        feito.Wait()
        If erro IsNot Nothing Then Throw New Exception(erro.ToString(), erro)
    End Sub

    ''' <summary>A fresh database made from the shipped script, and no files left by earlier runs.</summary>
    Public Shared Sub BancoNovo()
        Dim pasta As String = cBancoDados.DiretorioAplicacao
        cBancoDados.TDatabase.Connected = False
        IO.File.Delete(IO.Path.Combine(pasta, "DBRecordatorio.sdf"))
        For Each subpasta As String In {"Descarga", "backup"}
            If IO.Directory.Exists(IO.Path.Combine(pasta, subpasta)) Then IO.Directory.Delete(IO.Path.Combine(pasta, subpasta), True)
        Next
        IO.File.Delete(IO.Path.Combine(pasta, "resultado.csv"))
        Main.Msg = New cMensagem
        Main.Forms = New cFormsCollection
        cBancoDados.TDatabase.Connected = True
    End Sub

    Public Function Passo(ByVal acao As Action(Of Form)) As Roteiro
        fPassos.Enqueue(acao)
        Return Me
    End Function

    ''' <summary>
    ''' Runs programa (which shows windows modally) on the UI thread while the steps are played;
    ''' fails if a step throws or the script doesn't end within the time given.
    ''' </summary>
    Public Sub Executar(ByVal programa As Action, Optional ByVal segundos As Integer = 60)
        NaTela(Sub()
                   Dim relogio As New Windows.Forms.Timer With {.Interval = 40}
                   Dim limite As Date = Now.AddSeconds(segundos)
                   AddHandler relogio.Tick, Sub() Tique(limite)
                   relogio.Start()
                   Try
                       programa()
                   Finally
                       relogio.Stop()
                       relogio.Dispose()
                   End Try
               End Sub)
        If fErro IsNot Nothing Then Throw New Exception(fErro.ToString(), fErro)
        Assert.True(fPassos.Count = 0, fPassos.Count & " passos não executados")
    End Sub

    Private Shared Function Topo() As Form
        Dim abertos As FormCollection = Application.OpenForms
        For i As Integer = abertos.Count - 1 To 0 Step -1
            If abertos(i).Visible Then Return abertos(i)
        Next
        Return Nothing
    End Function

    Private Sub Tique(ByVal limite As Date)
        Dim topoAtual As Form = Topo()
        If topoAtual Is Nothing Then Exit Sub
        If topoAtual.GetType().Name = "MessageBoxForm" Then
            Dim tipo As Type = topoAtual.GetType()
            Mensagens.Add(CStr(tipo.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(topoAtual)))
            Dim botoes As MessageBoxButtons = CType(tipo.GetField("msgbox_buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(topoAtual), MessageBoxButtons)
            If botoes = MessageBoxButtons.YesNo Then
                topoAtual.DialogResult = If(Confirmar, DialogResult.Yes, DialogResult.No)
            Else
                topoAtual.DialogResult = DialogResult.OK
            End If
            Exit Sub
        End If
        If Now > limite OrElse fErro IsNot Nothing Then
            If fErro Is Nothing Then fErro = New TimeoutException("roteiro não terminou; topo: " & topoAtual.Name)
            topoAtual.Close()
            Exit Sub
        End If
        If fEmCurso.Contains(topoAtual) OrElse fPassos.Count = 0 Then Exit Sub
        Dim acao As Action(Of Form) = fPassos.Dequeue()
        fEmCurso.Add(topoAtual)
        topoAtual.BeginInvoke(New Action(Sub()
                                             Try
                                                 acao(topoAtual)
                                             Catch ex As Exception
                                                 If fErro Is Nothing Then fErro = ex
                                             Finally
                                                 fEmCurso.Remove(topoAtual)
                                             End Try
                                         End Sub))
    End Sub
    ''' <summary>Raises a control's protected On... event method, as the control itself would.</summary>
    Public Shared Sub Dispara(ByVal controle As Control, ByVal metodo As String, ByVal args As EventArgs)
        controle.GetType().GetMethod(metodo, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {args.GetType()}, Nothing).Invoke(controle, {args})
    End Sub

    ''' <summary>The rows of a grid.</summary>
    Public Shared Function Linhas(ByVal grade As DataGridView) As List(Of DataGridViewRow)
        Return grade.Rows.Cast(Of DataGridViewRow)().ToList()
    End Function

    ''' <summary>Clicks a cell (a test can't click one: the cell is made current, then OnCellClick).</summary>
    Public Shared Sub Clica(ByVal grade As DataGridView, ByVal coluna As Integer, ByVal linha As Integer)
        grade.CurrentCell = grade.Rows(linha).Cells(coluna)
        Dispara(grade, "OnCellClick", New DataGridViewCellEventArgs(coluna, linha))
    End Sub

    ''' <summary>Clicks the second column of the register grid's row whose column codigo holds id.</summary>
    Public Shared Sub Escolhe(ByVal grade As DataGridView, ByVal codigo As String, ByVal id As String)
        Clica(grade, 1, Linhas(grade).First(Function(l) CStr(l.Cells(codigo).Value) = id).Index)
    End Sub

    ''' <summary>Runs a statement whose values are @p0, @p1, ...</summary>
    Public Shared Sub Executa(ByVal sql As String, ParamArray valores() As Object)
        Dim q As New cBancoDados.TQuery
        q.SQL_Add(sql)
        For i As Integer = 0 To valores.Length - 1
            q.Parameter_Add("@p" & i, valores(i))
        Next
        q.ExecSQL()
    End Sub

    ''' <summary>The rows of a SELECT whose values are @p0, @p1, ..., each as "a|b|c".</summary>
    Public Shared Function Tabela(ByVal sql As String, ParamArray valores() As Object) As String()
        Dim q As New cBancoDados.TQuery
        q.SQL_Add(sql)
        For i As Integer = 0 To valores.Length - 1
            q.Parameter_Add("@p" & i, valores(i))
        Next
        q.Open()
        Return q.Dados.Cast(Of DataRowView)().Select(Function(l) String.Join("|", l.Row.ItemArray)).ToArray()
    End Function

    ''' <summary>A food added as new (CODALIMENTO 1) with one preparation and one unit.</summary>
    Public Shared Sub NovoAlimento(ByVal id As Integer, ByVal nome As String, ByVal preparacao As Integer, ByVal unidade As Integer)
        Executa("INSERT INTO T_ALIMENTO (ID, NOME, CODALIMENTO) VALUES (@p0, @p1, @p2)", id, nome, 1)
        Executa("INSERT INTO T_ALIMENTO_PREPARACAO (ALIMENTO_ID, PREPARACAO_ID) VALUES (@p0, @p1)", id, preparacao)
        Executa("INSERT INTO T_ALIMENTO_TIPOUNIDADE (ALIMENTO_ID, TIPO_UNIDADE_ID) VALUES (@p0, @p1)", id, unidade)
    End Sub

    ''' <summary>A recorded food of a pupil, with every question answered "sim" and frequency 1.</summary>
    Public Shared Sub Registra(ByVal aluno As Integer, ByVal alimento As Integer, ByVal hora As Integer, ByVal preparacao As Integer, ByVal unidade As Integer)
        Dim id As Integer = New cBancoDados.TFuncoes().GeraId("T_ALIMENTACAO", "ID", "")
        Executa("INSERT INTO T_ALIMENTACAO (ID, ENTREVISTADO_ID, HORA, QUANTIDADE, DATA, LOCAL_ID, OCASIAO_ID, PREPARACAO_ID, TIPO_UNIDADE_ID, ALIMENTO_ID, " &
                "UTILIZA_FREQUENTEMENTE, HABITO, UTILIZOU_1, UTILIZOU_2, UTILIZOU_3, UTILIZOU_4, UTILIZOU_5, UTILIZOU_6, UTILIZOU_7, UTILIZOU_8, FAZ_DIETA, " &
                "DIETA_PARA_1, DIETA_PARA_2, DIETA_PARA_3, DIETA_PARA_4, DIETA_PARA_5, DIETA_PARA_6) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, " &
                "@p6, @p6, @p6, @p6, @p6, @p6, @p6, @p6, @p6, @p6, @p6, @p6, @p6, @p6, @p6, @p6, @p6)", id, aluno, hora, "1", "15/12/2026", 2, 1, preparacao, unidade, alimento)
    End Sub

    ''' <summary>Answers the five questions of tab 1: frequency 1, every item "sim", diet "não".</summary>
    Public Shared Sub Responde(ByVal f As frmPrincipal)
        For Each rb As RadioButton In {f.rb0, f.rb0_2, f.rb0_3_G1, f.rb0_3_G2, f.rb0_3_G3, f.rb0_3_G4, f.rb0_3_G5, f.rb0_3_G6, f.rb0_3_G7, f.rb0_3_G8, f.rb1_4}
            rb.Checked = True
        Next
    End Sub
End Class
