' Fills the main form's school, class and pupil pickers from database queries and keeps them in
' step with each other. Choosing a school, or typing its code in txtCodEscola, reloads the classes
' (sqlTurma) and pupils (sqlAluno) for that school. Choosing a pupil stores its id in txtCodAluno
' and mFiltro and then calls AbrirUtilizaFrequente. The query objects are form fields that are
' cleared and rebuilt before each Open. Setting SelectedIndex or Text inside the loaders raises
' the other controls' change handlers, so one selection can set off several reloads, and each
' method catches its own errors and reports them through Main.Msg.msgErro.
Partial Public Class frmPrincipal
    Inherits frmModeloForm

    Friend WithEvents rb0_5_G5 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox27 As System.Windows.Forms.GroupBox
    Friend WithEvents rb1_5_G4 As System.Windows.Forms.RadioButton
    Friend WithEvents rb0_5_G4 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox26 As System.Windows.Forms.GroupBox
    Friend WithEvents rb1_5_G3 As System.Windows.Forms.RadioButton
    Friend WithEvents rb0_5_G3 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox25 As System.Windows.Forms.GroupBox
    Friend WithEvents rb1_5_G2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb0_5_G2 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox32 As System.Windows.Forms.GroupBox
    Friend WithEvents rb1_5_G1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb0_5_G1 As System.Windows.Forms.RadioButton
    Friend WithEvents cmbOcasiao As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbAdicao5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbAdicao4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbAdicao3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbAdicao2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cmbAdicao As System.Windows.Forms.ComboBox
    Friend WithEvents cmbUnidade As System.Windows.Forms.ComboBox
    Friend WithEvents txtQuantidade As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents rbNaoRecordatorio As System.Windows.Forms.RadioButton
    Friend WithEvents rbSimRecordatorio As System.Windows.Forms.RadioButton
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label25 As System.Windows.Forms.Label

#Region "FUNÇÕES E SUBS GERADOR SQL"

    ''' <summary>
    ''' Each query lives as long as the form, and SQL_Clear at the start of every sql* method drops
    ''' the previous statement before the new one is built.
    ''' </summary>
    Private queryMunic As New cBancoDados.TQuery
    Private queryUF As New cBancoDados.TQuery
    Private queryEscola As New cBancoDados.TQuery
    Private queryAluno As New cBancoDados.TQuery
    Private queryTurma As New cBancoDados.TQuery
    Private querypreparacao As New cBancoDados.TQuery

    ''' <summary>
    ''' Rebuilds cmbTurma for the school in txtCodEscola and puts an "(TODAS)" entry with an empty
    ''' id first; for example, code "12" gives WHERE ID_ESCOLA = 12.
    ''' </summary>
    Private Sub sqlTurma()
        Try
            With queryTurma
                .SQL_Clear()
                .SQL_Add("  SELECT ID_TURMA, ID_ESCOLA, NOME_TURMA, TURNO  FROM T_TURMA ")
                .SQL_Add(" WHERE ")
                ' With no school code the query asks for school 0 instead of leaving out the WHERE
                ' clause.
                If txtCodEscola.Text <> "" Then
                    .SQL_Add("  ID_ESCOLA = ")
                    ' CInt turns "007" into 7, and text that is not a whole number throws here,
                    ' before Items.Clear, so cmbTurma keeps its old entries.
                    .SQL_Add(CStr(CInt(txtCodEscola.Text)))
                Else
                    .SQL_Add("  ID_ESCOLA = 0 ")
                End If
                .Open()
                cmbTurma.Items.Clear()
                cmbTurma.Items.Add(New cNumeroDescricao("", "(TODAS)"))
                While Not .Eof And Not .IsEmpty
                    cmbTurma.Items.Add(New cNumeroDescricao(.FieldByName("ID_TURMA").AsString, .FieldByName("NOME_TURMA").AsString))
                    .Next()
                End While
                ' If this changes the index, cmbTurma_SelectedIndexChanged runs and reloads the
                ' pupils.
                cmbTurma.SelectedIndex = 0
            End With
        Catch ex As Exception
            Main.Msg.msgErro("Erro: sqlTurma!")
        End Try
    End Sub
    ''' <summary>
    ''' Opens every municipality row into queryMunic without filling any control.
    ''' </summary>
    Private Sub sqlMunic()
        Try
            'Preenchimento da Query mediante utilização de comandos SQL..
            With queryMunic
                .SQL_Clear()
                .SQL_Add("  SELECT COD_MUNIC, COD_UF, NOME_MUNIC  FROM T_MUNIC ")
                .Open()
            End With
        Catch ex As Exception
            Main.Msg.msgErro("Erro: sqlMunicipio!")
        End Try
    End Sub
    ''' <summary>
    ''' Opens every state code and abbreviation into queryUF without filling any control.
    ''' </summary>
    Private Sub sqlUF()
        Try
            With queryUF
                .SQL_Clear()
                .SQL_Add("  SELECT COD_UF, SIGLA FROM T_UF ")
                .Open()
            End With
        Catch ex As Exception
            Main.Msg.msgErro("Erro: sqlUF!")
        End Try
    End Sub

    ''' <summary>
    ''' Lists the pupils of the school in txtCodEscola by name, and each item holds the id, the name
    ''' and the birth date.
    ''' </summary>
    Private Sub sqlAluno()
        Try
            With queryAluno
                .SQL_Clear()
                .SQL_Add("  SELECT ID_ALUNO, NOME, SEXO, DT_NASC  FROM T_ALUNO ")
                ' Only the pupils of the chosen school, as sqlTurma lists only its classes.
                .SQL_Add(" WHERE ID_ESCOLA = @ID_ESCOLA ")
                ' Clears the parameters left on the reused query by an earlier call before
                ' @ID_ESCOLA is added again; empty text becomes 0.
                .Parameters_Clear()
                .Parameter_Add("@ID_ESCOLA", If(txtCodEscola.Text <> "", CInt(txtCodEscola.Text), 0))
                .SQL_Add(" order by NOME ")
                .Open()
                cmbAluno.Items.Clear()
                While Not .Eof And Not .IsEmpty
                    cmbAluno.Items.Add(New cNumeroDescricao3(.FieldByName("ID_ALUNO").AsString, .FieldByName("NOME").AsString, .FieldByName("DT_NASC").AsString))
                    .Next()
                End While
                If Not .IsEmpty Then
                    ' Choosing the first pupil raises cmbAluno_SelectedIndexChanged, which fills
                    ' txtCodAluno and calls AbrirUtilizaFrequente.
                    cmbAluno.SelectedIndex = 0
                Else
                    ' With no rows, the box and the pupil code are blanked so that no earlier
                    ' pupil id stays on screen.
                    cmbAluno.Items.Clear()
                    cmbAluno.Text = ""
                End If
                If cmbAluno.Text = "" Then
                    txtCodAluno.Text = ""
                End If
            End With
        Catch ex As Exception
            Main.Msg.msgErro("Erro: sqlAluno!")
        End Try
    End Sub
    ''' <summary>
    ''' Loads all schools by name, and each item's third part is the address joined to the number by
    ''' a space.
    ''' </summary>
    Private Sub sqlEscola()
        Try
            With queryEscola
                .SQL_Clear()
                .SQL_Add("  SELECT ID_ESCOLA, COD_UF, COD_MUNIC, COD_BAIRRO, NOME_ESCOLA, ENDERECO, NUMERO  FROM T_ESCOLAS ")
                .SQL_Add(" order by NOME_ESCOLA ")
                .Open()
                cmbEscola.Items.Clear()
                While Not .Eof And Not .IsEmpty
                    cmbEscola.Items.Add(New cNumeroDescricao3(.FieldByName("ID_ESCOLA").AsString, .FieldByName("NOME_ESCOLA").AsString, .FieldByName("ENDERECO").AsString & " " & .FieldByName("NUMERO").AsString))
                    .Next()
                End While
                If Not .IsEmpty Then
                    ' Choosing the first school raises cmbEscola_SelectedIndexChanged, which loads
                    ' that school's classes and pupils.
                    cmbEscola.SelectedIndex = 0
                End If
                ' Clearing the code raises txtCodEscola_TextChanged, and that reloads classes and
                ' pupils for school 0.
                If cmbEscola.Text = "" Then
                    txtCodEscola.Text = ""
                End If
            End With
        Catch ex As Exception
            Main.Msg.msgErro("Erro: sqlEscola!")
        End Try
    End Sub

    ''' <summary>
    ''' Whatever item is chosen, this reloads the full school list.
    ''' </summary>
    Private Sub cmbBairro_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim cb As ComboBox = sender
            If cb.SelectedIndex > -1 Then
            End If
            sqlEscola()
        Catch ex As Exception
            Main.Msg.msgErro("Erro: cmbBairro!")
        End Try
    End Sub

#End Region

#Region "frmPrincipal.vb COM COMANDOS DE BANCO DE DADOS..."

    Private ds As Data.DataSet

    Private Sub frmPrincipal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' CarregaSQLS runs before the DataSet is created.
            CarregaSQLS()
            ds = New DataSet
            If IO.File.Exists(cBancoDados.DiretorioAplicacao & "\Descarga\" & "dsRecordatorio.xml") Then
            Else
            End If

        Catch ex As Exception
            Main.Msg.msgErro("Erro: load!")
        End Try
    End Sub

#End Region

#Region "EVENTOS CHECKED_CHANGED"

    ''' <summary>
    ''' Holds the value of txtCodEscola as it was after the last school change.
    ''' </summary>
    Private codEscola As String

    ''' <summary>
    ''' Setting txtCodEscola raises its TextChanged handler, whose loop finds this same index and
    ''' leaves early, so the reload below runs only once; with index -1 the typed code stays and the
    ''' reload uses it.
    ''' </summary>
    Private Sub cmbEscola_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEscola.SelectedIndexChanged
        Try
            Dim cb As ComboBox = sender
            If cb.SelectedIndex > -1 Then
                txtCodEscola.Text = CType(cb.SelectedItem, cNumeroDescricao3).numero
            End If
            codEscola = txtCodEscola.Text
            sqlTurma()
            sqlAluno()
        Catch ex As Exception
            Main.Msg.msgErro("Erro: cmbEscola!")
        End Try
    End Sub

    ''' <summary>
    ''' Matches typed text against the school ids; on a match, selecting that index raises
    ''' cmbEscola_SelectedIndexChanged, which does the reload.
    ''' </summary>
    Private Sub txtCodEscola_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodEscola.TextChanged
        Try
            For i As Integer = 0 To cmbEscola.Items.Count - 1
                If txtCodEscola.Text = CType(cmbEscola.Items(i), cNumeroDescricao3).numero Then
                    cmbEscola.SelectedIndex = i
                    Exit Sub
                Else
                    ' Each item that does not match clears the selection, and that can itself
                    ' raise the school handler before the loop goes on.
                    cmbEscola.SelectedIndex = -1
                End If
            Next
            ' Reached only when no item matches, for example code "99" not in the list, so classes
            ' and pupils load for 99 while the box shows nothing.
            sqlTurma()
            sqlAluno()
        Catch ex As Exception
            Main.Msg.msgErro("Erro: txtcodEscola!")
        End Try
    End Sub

    ''' <summary>
    ''' When rb1_4 is checked, GroupBox24 is hidden, and when it is unchecked, GroupBox24 is shown
    ''' again; any error here is dropped without a message.
    ''' </summary>
    Private Sub nao_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb1_4.CheckedChanged
        Try
            If (CType(sender, RadioButton).Checked = True) Then
                GroupBox24.Visible = False
            Else
                GroupBox24.Visible = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reloads the class list for the current school code.
    ''' </summary>
    Private Sub RadioButtonTodos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        sqlTurma()
    End Sub

    ''' <summary>
    ''' Reloads the school list, which also re-selects the first school.
    ''' </summary>
    Private Sub RadioButtontipo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        sqlEscola()
    End Sub

    ''' <summary>
    ''' The pupil query filters only by school, so the new list depends on txtCodEscola and not on
    ''' the chosen class.
    ''' </summary>
    Private Sub cmbTurma_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTurma.SelectedIndexChanged
        sqlAluno()
    End Sub

    Private Sub cmbAluno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAluno.SelectedIndexChanged
        Try
            Dim cb As ComboBox = sender
            If cb.SelectedIndex > -1 Then
                ' The id is stored in txtCodAluno and in mFiltro.NumeroAlunoAtual before
                ' AbrirUtilizaFrequente is called; index -1 changes nothing.
                txtCodAluno.Text = CType(cb.SelectedItem, cNumeroDescricao3).numero
                mFiltro.NumeroAlunoAtual = txtCodAluno.Text
                AbrirUtilizaFrequente()
            Else
            End If
        Catch ex As Exception
            Main.Msg.msgErro("Erro: cmbAluno!")
        End Try
    End Sub

#End Region

End Class
