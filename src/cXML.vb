' Moves table data between SQL Server and XML files in mXML.appPathCompleto, and shows progress
' with a label and progress bar that it places on a host form. Export runs a query, writes its
' DataSet to a file and can then run a delete statement. Import reads a file back and, for each
' row, fills command parameters from the row's columns and runs the command over a shared
' connection; if any row fails, the file is written again. Calls go in this order: the form-taking
' constructor, then InicioGera, geraXML, FimGera for export, or InicioBaixa, ConfiguraBaixa for
' each parameter, baixaXML, FimBaixa for import. The verifica functions report whether a file is
' still waiting.
Option Explicit On

Public Class cXML

    ''' <summary>
    ''' Created once per instance; ConfiguraLabel adds it to pForm each time InicioGera or
    ''' InicioBaixa runs, and the Fim methods only hide it.
    ''' </summary>
    Private LblStatus As Label = New Label()
    Private ProgressBarStatus As ProgressBar = New ProgressBar()
    Private Shared oCnn As SqlClient.SqlConnection
    ''' <summary>
    ''' Shared by all instances: baixaXML opens it on first use and leaves it open, and
    ''' ExecutaUpdateSQLsemErro runs every imported row on it.
    ''' </summary>
    Private Shared NoCnn As SqlClient.SqlConnection
    Private fForm As System.Windows.Forms.Form
    ''' <summary>
    ''' Progress state is kept as Integer, while the properties below take Object and convert with
    ''' CInt.
    ''' </summary>
    Private fvalorProgresso As Integer
    Private fValorProgressoMax As Integer
    Private fValorProgressoMin As Integer
    ''' <summary>
    ''' Four parallel lists, where index a across all of them describes one command parameter: its
    ''' name, SqlDbType, size and source column. InicioBaixa creates them, so it must run before
    ''' ConfiguraBaixa and baixaXML.
    ''' </summary>
    Private fParametroValor As ArrayList
    Private fParametroTipo As ArrayList
    Private fParametroTamanho As ArrayList
    Private fParametroCampo As ArrayList

    ''' <summary>
    ''' Folder of the executing assembly's first module, with a trailing backslash added; Arq
    ''' appends mBancoDados.DatabaseName to it.
    ''' </summary>
    Public Shared Caminho As String = System.IO.Path.GetDirectoryName((System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)) & "\"
    Public Shared Arq As String = Caminho & mBancoDados.DatabaseName

    ''' <summary>
    ''' Range and form are set before ConfiguraProgressBar, because it adds the bar to pForm and
    ''' copies max and min into the bar's Maximum and Minimum.
    ''' </summary>
    Public Sub New(ByVal min As Integer, ByVal max As Integer, ByVal nForm As Form)

        Me.valorProgressoMax = max
        Me.valorProgressoMin = min
        Me.pForm = nForm
        Me.valorProgresso = 0
        ConfiguraProgressBar()
    End Sub

    Public Sub New()

    End Sub

    Public Property pForm() As System.Windows.Forms.Form
        Get
            Return fForm
        End Get
        Set(ByVal value As System.Windows.Forms.Form)
            Me.fForm = value
        End Set
    End Property

    Public Property valorProgresso() As Object
        Get
            Return Me.fvalorProgresso
        End Get
        Set(ByVal value As Object)
            ' Values above the maximum are dropped silently and the old value stays, e.g. with max
            ' 5 and current 5, "+= 1" tries 6 and the value remains 5; there is no check against
            ' the minimum.
            If value <= fValorProgressoMax Then
                Me.fvalorProgresso = CInt(value)
            End If
        End Set
    End Property

    Public Property valorProgressoMax() As Object
        Get
            Return Me.fValorProgressoMax
        End Get
        Set(ByVal value As Object)
            Me.fValorProgressoMax = CInt(value)
        End Set
    End Property

    Public Property valorProgressoMin() As Object
        Get
            Return Me.fValorProgressoMin
        End Get
        Set(ByVal value As Object)
            Me.fValorProgressoMin = CInt(value)
        End Set
    End Property

    Public Sub baixaXML(ByVal NomeArquivo As String, ByVal SQL As String, ByVal Descricao As String)
        Try
            Dim fCommand As SqlClient.SqlCommand = Nothing
            Dim Ds As DataSet = New DataSet
            Dim i As Integer
            Dim a As Integer
            Dim falhou As Boolean = False
            ' The connection is opened only on the first import; later calls, from any instance,
            ' reuse it.
            If NoCnn Is Nothing Then
                NoCnn = New SqlClient.SqlConnection(cBancoDados.ConnectionString())
                NoCnn.Open()
            End If

            LblStatus.Text = "Atualizando " & Descricao
            ' The bar shows the current value without advancing it; InicioBaixa does the
            ' increment.
            ProgressBarStatus.Value = Me.valorProgresso()
            LblStatus.Refresh()


            If System.IO.File.Exists(mXML.appPathCompleto & "\" & NomeArquivo) Then
                Ds.ReadXml(mXML.appPathCompleto & "\" & NomeArquivo)
                ' The file is deleted right after reading, so the pending-file checks no longer
                ' see it; it is written again below when a row fails, so that row can be retried.
                System.IO.File.Delete(mXML.appPathCompleto & "\" & NomeArquivo)
                ' These early exits come after the delete, so an empty file is consumed and not
                ' written back.
                If Ds.Tables.Count = 0 Then
                    Exit Sub
                End If
                If Ds.Tables(0).Rows.Count = 0 Then
                    Exit Sub
                End If
                For i = 0 To Ds.Tables(0).Rows.Count - 1

                    Try
                        ' Each row gets a new command built from the same SQL, and its parameters
                        ' are added in the order ConfiguraBaixa registered them.
                        fCommand = New SqlClient.SqlCommand(SQL)
                        For a = 0 To fParametroValor.Count - 1
                            ' A blank field bound to an Int parameter is sent as DBNull; any other
                            ' value goes as text cut by Mid to its first 250 characters, so a
                            ' 300-character field sends characters 1 to 250.
                            If Ds.Tables(0).Rows(i)(fParametroCampo(a).ToString()) = "" And fParametroTipo(a) = SqlDbType.Int Then
                                fCommand.Parameters.Add(CStr(fParametroValor(a)), CType(fParametroTipo(a), SqlDbType), CInt(fParametroTamanho(a))).Value = DBNull.Value
                            Else
                                fCommand.Parameters.Add(CStr(fParametroValor(a)), CType(fParametroTipo(a), SqlDbType), CInt(fParametroTamanho(a))).Value = Mid(CStr(Ds.Tables(0).Rows(i)(fParametroCampo(a).ToString())), 1, 250)
                            End If
                        Next

                        ' Se possuir parâmetros.
                        If fParametroValor.Count > 0 Then
                            ' Executa comando da baixa de objeto.
                            If Not ExecutaUpdateSQLsemErro(fCommand, False, "") Then falhou = True
                        End If
                        fCommand.Dispose()
                    Catch ex As SqlClient.SqlException
                        ' A failure on one row is shown and marked, and the loop goes on with the
                        ' next row.
                        falhou = True
                        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
                        Windows.Forms.MessageBox.Show(ex.Message.ToString)
                        Windows.Forms.MessageBox.Show("Classe cXML - BaixaXML ")

                    Catch ex As Exception
                        falhou = True
                        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
                        Windows.Forms.MessageBox.Show(ex.Message.ToString)
                        Windows.Forms.MessageBox.Show("Classe cXML - BaixaXML ")

                    End Try
                Next
                ' The whole DataSet is written back, rows that succeeded included, so a retry runs
                ' them again.
                If falhou Then Ds.WriteXml(mXML.appPathCompleto & "\" & NomeArquivo)
                Ds = Nothing
            Else
                ' A missing file gives an information message, not an exception.
                Main.Msg.msgInformation("Arquivo não existe!")
            End If

        Catch ex As SqlClient.SqlException

            ' Errors outside the row loop, such as opening the connection or reading the XML, end
            ' the import here.
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
            Windows.Forms.MessageBox.Show(ex.Message.ToString)
            Windows.Forms.MessageBox.Show("Classe")

        Catch ex As Exception

            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
            Windows.Forms.MessageBox.Show(ex.Message.ToString)
            Windows.Forms.MessageBox.Show("XML com Erro")

        End Try
    End Sub

    ''' <summary>
    ''' Adds one parameter at the same index in all four lists; the call order sets the parameter
    ''' order on each command.
    ''' </summary>
    Public Sub ConfiguraBaixa(ByVal nParametroValor As String, ByVal nParametroTipo As SqlDbType, ByVal nParametroTamanho As Integer, ByVal nParametroCampo As String)
        'Criar um cadastro dos parâmetros a serem carregados
        'de campo X para parametro tipo X de tamanho X
        fParametroValor.Add(nParametroValor)
        fParametroTipo.Add(nParametroTipo)
        fParametroTamanho.Add(nParametroTamanho)
        fParametroCampo.Add(nParametroCampo)

    End Sub

    ''' <summary>
    ''' Exports through the three-argument overload, then runs SQLdeleta through deletarTabela;
    ''' deletarTabela has no handler of its own, so its errors reach this catch.
    ''' </summary>
    Public Sub geraXML(ByVal NomeArquivo As String, ByVal SQL As String, ByVal Descricao As String, ByVal SQLdeleta As String)
        Try
            ' The three-argument overload catches its own errors and returns False on them, so the
            ' table is deleted only when its rows were written.
            If geraXML(NomeArquivo, SQL, Descricao) Then deletarTabela(SQLdeleta)
        Catch ex As Exception

            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
            Windows.Forms.MessageBox.Show(ex.Message.ToString)
            Windows.Forms.MessageBox.Show("Classe cXML - GerarXML - Delete")

        End Try
    End Sub

    ''' <summary>
    ''' Returns True only after the file is written; on an error it shows the message and ends
    ''' without a Return, which gives the default False.
    ''' </summary>
    Public Function geraXML(ByVal NomeArquivo As String, ByVal SQL As String, ByVal Descricao As String) As Boolean

        Try
            Dim Ds As DataSet = New DataSet

            LblStatus.Text = "Gerando " & Descricao
            ProgressBarStatus.Value = Me.valorProgresso()
            LblStatus.Refresh()
            ' The DataSet from ExecutaSQLRetornaDSstr replaces the empty one created above.
            Ds = cBancoDados.ExecutaSQLRetornaDSstr(SQL)

            ' Any existing file of the same name is replaced with every table in the DataSet.
            Ds.WriteXml(mXML.appPathCompleto & "\" & NomeArquivo)
            Ds.Clear()
            Return True
        Catch ex As SqlClient.SqlException

            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
            Windows.Forms.MessageBox.Show(ex.Message.ToString)
            Windows.Forms.MessageBox.Show("Classe cXML - GeraXML")

        Catch ex As Exception

            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
            Windows.Forms.MessageBox.Show(ex.Message.ToString)
            Windows.Forms.MessageBox.Show("Classe cXML - GerarXML")
        End Try


    End Function

    ''' <summary>
    ''' True when no file is waiting; otherwise it sets the label, shows a critical message and
    ''' returns False. NomeArquivo is appended to the folder with no separator added, so it must
    ''' carry its own leading separator.
    ''' </summary>
    Public Function verificaBaixa(ByVal NomeArquivo As String) As Boolean
        If System.IO.File.Exists(mXML.appPathCompleto & NomeArquivo) Then
            LblStatus.Text = "CARGA NÃO REALIZADA"
            MsgBox("Não é possível encerrar a coleta pois existem arquivos no Pocket a serem descarregados no servidor.", vbCritical, "SNIPC")
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' The same check as verificaBaixa, with only the label text different.
    ''' </summary>
    Public Function verificaGera(ByVal NomeArquivo As String) As Boolean
        If System.IO.File.Exists(mXML.appPathCompleto & NomeArquivo) Then
            LblStatus.Text = "DESCARGA NÃO REALIZADA"
            MsgBox("Não é possível encerrar a coleta pois existem arquivos no Pocket a serem descarregados no servidor.", vbCritical, "SNIPC")
            Return False
        Else
            Return True
        End If
    End Function

    Public Sub deletarTabela(ByVal nSQLdeleta As String)

        Dim oTabela As New cBancoDados.TQuery()
        oTabela.SQL_Add(nSQLdeleta)
        oTabela.ExecSQL()

    End Sub

    ''' <summary>
    ''' Shows both controls, advances progress by one step, which the setter caps at the maximum,
    ''' and sets the wait cursor; the bar itself was placed by the form-taking constructor.
    ''' </summary>
    Public Sub InicioGera()
        Me.ConfiguraLabel()
        Me.ProgressBarStatus.Visible = True
        Me.LblStatus.Visible = True
        Me.valorProgresso += 1
        Me.ProgressBarStatus.Value = Me.valorProgresso
        Me.ProgressBarStatus.Refresh()
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
    End Sub

    Public Sub FimGera()
        Me.ProgressBarStatus.Visible = False
        Me.LblStatus.Visible = False
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Also replaces the four parameter lists, so parameters from an earlier import are dropped and
    ''' ConfiguraBaixa must be called after this.
    ''' </summary>
    Public Sub InicioBaixa()
        Me.ConfiguraLabel()
        Me.ProgressBarStatus.Visible = True
        Me.LblStatus.Visible = True
        Me.valorProgresso += 1
        Me.ProgressBarStatus.Value = Me.valorProgresso
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
        fParametroValor = New ArrayList
        fParametroTipo = New ArrayList
        fParametroTamanho = New ArrayList
        fParametroCampo = New ArrayList

    End Sub

    ''' <summary>
    ''' The controls are hidden but stay on the form, ready for the next Inicio call.
    ''' </summary>
    Public Sub FimBaixa()
        Me.ProgressBarStatus.Visible = False
        Me.LblStatus.Visible = False
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
    End Sub

    Private Sub ConfiguraLabel()
        'INSERE NO FORM UM LABEL PARA EXIBIÇÃO DE STATUS E CONFIGURA ELE
        pForm.Controls.Add(LblStatus)
        ' Fixed pixel layout: the bar spans Top 238 to 248 (238 plus height 10), so the label
        ' starting at 248 sits just below it.
        LblStatus.Left = 12
        LblStatus.Top = 248
        LblStatus.Height = 13
        LblStatus.Width = 212
    End Sub

    Private Sub ConfiguraProgressBar()
        'INSERE NO FORM UMA PROGRESSBAR PARA EXIBIÇÃO DE STATUS E CONFIGURA ELE
        pForm.Controls.Add(ProgressBarStatus)
        ProgressBarStatus.Left = 4
        ProgressBarStatus.Top = 238
        ProgressBarStatus.Height = 10
        ProgressBarStatus.Width = 226
        ProgressBarStatus.Maximum() = valorProgressoMax
        ProgressBarStatus.Minimum() = valorProgressoMin
    End Sub

    ''' <summary>
    ''' Adds a String column named strColuna to the first table unless a column with that Caption
    ''' already exists; a DataColumn's Caption defaults to its ColumnName. The DataSet must hold at
    ''' least one table.
    ''' </summary>
    Private Sub VerificaCriaColuna(ByRef dsAux As DataSet, ByVal strColuna As String)
        Try
            Dim i As Integer = 0
            For i = 0 To dsAux.Tables(0).Columns.Count - 1
                If dsAux.Tables(0).Columns(i).Caption = strColuna Then
                    Exit Sub
                End If
            Next
            dsAux.Tables(0).Columns.Add(strColuna, GetType(String))

        Catch ex As SqlClient.SqlException
            Throw ex
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Errors are handled here and never reach the caller, so the import loop keeps going; False
    ''' tells it the row was not saved.
    ''' </summary>
    Private Shared Function ExecutaUpdateSQLsemErro(ByRef oCmd As SqlClient.SqlCommand, ByVal PblnAcusaErro As Boolean, ByVal PstrMensagemDeDuplicidade As String) As Boolean
        Try
            ' Uses the shared NoCnn, so baixaXML must already have opened it.
            oCmd.Connection = NoCnn
            oCmd.ExecuteNonQuery()
            ' The parameters are cleared here only when execution succeeds; the caller disposes the
            ' command either way.
            oCmd.Parameters.Clear()
            oCmd.Dispose()
            Return True
        Catch ex As SqlClient.SqlException
            ' This error number counts as success, with a message only when PblnAcusaErro is True;
            ' baixaXML passes False, so such rows pass silently.
            If ex.Number = 25016 Then
                If PblnAcusaErro = True Then
                    MsgBox("O " & PstrMensagemDeDuplicidade & " já foi carregado." & vbNewLine & vbNewLine & _
                           "A carga para o " & PstrMensagemDeDuplicidade & " será ignorada.", MsgBoxStyle.Information, "Administração")
                End If
                Return True
            Else
                ' Other SQL errors show their number as the caption and fall through to the
                ' default False; errors that are not SQL exceptions reach baixaXML's row catch.
                MsgBox(ex.Message, MsgBoxStyle.Critical, ex.Number.ToString())
            End If

        End Try
    End Function

End Class
