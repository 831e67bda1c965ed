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
    Private fEmCurso As Boolean
    Private fTopoDoPasso As Form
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
        If fEmCurso AndAlso topoAtual Is fTopoDoPasso Then Exit Sub
        If fPassos.Count = 0 Then Exit Sub
        Dim acao As Action(Of Form) = fPassos.Dequeue()
        fEmCurso = True
        fTopoDoPasso = topoAtual
        topoAtual.BeginInvoke(New Action(Sub()
                                             Try
                                                 acao(topoAtual)
                                             Catch ex As Exception
                                                 If fErro Is Nothing Then fErro = ex
                                             Finally
                                                 fEmCurso = False
                                             End Try
                                         End Sub))
    End Sub
End Class
