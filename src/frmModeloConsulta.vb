''' <summary>
''' A base search form that lists a query's rows in a read-only grid and lets the user move through
''' them, look one up by typing, or open a result form for the selected row. On first activation, or
''' when mAplicacao.Executa is set, it builds a new grid and calls MontarGrid, which runs the
''' overridable PreencheQuery, PreencheCamposGrid and PreencherCampos hooks in that order. The grid
''' row and the query's RecNo are kept in step in both directions, and the caption is refreshed from
''' the CampoFieldName field after each move. Avancar passes the shared query to the result form,
''' then refreshes the query and reselects the row.
''' </summary>
Public Class frmModeloConsulta

    ''' <summary>
    ''' Public, but Activated replaces this object on each rebuild, so any reference kept elsewhere
    ''' points to a disposed grid afterwards.
    ''' </summary>
    Public DataGridConsulta As New DataGrid()
    Private fNameFormResultado As Form
    Private fCampoFieldName As String
    ''' <summary>
    ''' Typed as Object, but it only ever receives the String from CampoValue, which is the last key
    ''' typed in the grid.
    ''' </summary>
    Private fCampoValue As Object
    Public pQuery As New cBancoDados.TQuery
    ''' <summary>
    ''' While True, the Resultado button is shown and a click on a row header advances.
    ''' </summary>
    Private fBotaoResultado As Boolean = True

    ''' <summary>
    ''' Stops Activated from rebuilding the grid every time the form regains focus.
    ''' </summary>
    Public fLoad As Boolean = False
    ''' <summary>
    ''' Protected so derived forms can read the column of the last mouse click. HitTest gives -1
    ''' outside the data columns.
    ''' </summary>
    Protected fColunaGrid As Int32
    Private TestaMouseMove As Boolean = False

    ''' <summary>
    ''' Avancar uses only the Name of this form to create the result form.
    ''' </summary>
    Property NameFormResultado() As Object
        Get
            Return fNameFormResultado
        End Get
        Set(ByVal value As Object)
            fNameFormResultado = value
        End Set
    End Property
    Property pBotaoResultado() As Object
        Get
            Return fBotaoResultado
        End Get
        Set(ByVal value As Object)
            fBotaoResultado = value
        End Set
    End Property
    Property CampoFieldName() As String
        Get
            Return fCampoFieldName
        End Get
        Set(ByVal value As String)
            fCampoFieldName = value
        End Set
    End Property
    Property CampoValue() As String
        Get
            Return fCampoValue
        End Get
        Set(ByVal value As String)
            fCampoValue = value
        End Set
    End Property
    Property pColunaGrid() As Int32
        Get
            Return fColunaGrid
        End Get
        Set(ByVal value As Int32)
            fColunaGrid = value
        End Set
    End Property
    ''' <summary>
    ''' When the query returns no rows, a message is shown and the form closes. Otherwise
    ''' PreencheCamposGrid runs before the data is bound and PreencherCampos after.
    ''' </summary>
    Public Sub MontarGrid()
        PreencheQuery()
        If pQuery.RecordCount > 0 Then
            PreencheCamposGrid()

            DataGridConsulta.DataSource = pQuery.Dados
            PreencherCampos()
            PreencherDescricao()
            lblTotal.Text = pQuery.RecordCount
            ToolBarButtonResultado.Visible = pBotaoResultado
        Else
            Main.Msg.msgInformation("Não existe registro para esse filtro!")
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Reads the field at the query's current record, so it must follow every change of position.
    ''' </summary>
    Public Sub PreencherDescricao()
        Me.Text = (pQuery.FieldByName(CampoFieldName).AsString)
    End Sub
    ''' <summary>
    ''' Derived forms must override this; the base version only shows an error.
    ''' </summary>
    Public Overridable Sub PreencherCampos()
        Main.Msg.msgErro("Herança obrigatória")
    End Sub
    Public Overridable Sub RetornaaoForm()
    End Sub
    ''' <summary>
    ''' Without an override this returns False, so Avancar only shows the no-record message.
    ''' </summary>
    Public Overridable Function Valida() As Boolean
    End Function

   
    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' Buttons are told apart by their tooltip text. Each action is skipped when Help returns
        ' True.
        Select Case e.Button.ToolTipText
            Case "Pri"
                If Help("Posiciona no primeiro registro", ImageList1, e.Button.ImageIndex) Then Exit Sub
                pQuery.First()
                ' The query moves first and the grid row is then set from RecNo, so RecNo is
                ' treated as the zero-based grid row.
                DataGridConsulta.CurrentRowIndex = pQuery.RecNo
                PreencherDescricao()
            Case "Ant"
                If Help("Posiciona no registro anterior", ImageList1, e.Button.ImageIndex) Then Exit Sub
                pQuery.Prior()
                DataGridConsulta.CurrentRowIndex = pQuery.RecNo
                PreencherDescricao()
            Case "Pro"
                If Help("Posiciona no registro seguinte", ImageList1, e.Button.ImageIndex) Then Exit Sub
                pQuery.Next()
                DataGridConsulta.CurrentRowIndex = pQuery.RecNo
                PreencherDescricao()
            Case "Ult"
                If Help("Posiciona no último registro", ImageList1, e.Button.ImageIndex) Then Exit Sub
                pQuery.Last()
                DataGridConsulta.CurrentRowIndex = pQuery.RecNo
                PreencherDescricao()
            Case "Resultado"
                If Help("Avança para a próxima tela", ImageList1, e.Button.ImageIndex) Then Exit Sub
                Avancar()
            Case "Sai"
                If Help("Volta para tela anterior", ImageList1, e.Button.ImageIndex) Then Exit Sub
                Me.Close()

        End Select
    End Sub
    Public Overridable Sub PreencheCamposGrid()
    End Sub
    Public Overridable Sub PreencheQuery()
    End Sub
    ''' <summary>
    ''' This is the other direction of the sync: a row picked in the grid moves the query. It is
    ''' attached with AddHandler in Activated.
    ''' </summary>
    Private Sub DataGridConsulta_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        '::-Para resolver problema do top do grid -:
        pQuery.RecNo = DataGridConsulta.CurrentRowIndex
        PreencherDescricao()

    End Sub
    Public Sub frmModeloConsulta_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' On the first activation fLoad is False, so the grid is built. Later activations skip
        ' this unless Executa is True, and Executa is cleared so each request causes only one
        ' rebuild.
        If Not fLoad Or mAplicacao.Executa Then
            fLoad = True
            mAplicacao.Executa = False
            ' A new grid replaces the field on each rebuild, so handlers are attached here with
            ' AddHandler rather than through WithEvents; disposing the old one takes it off the form.
            DataGridConsulta.Dispose()
            DataGridConsulta = New DataGrid()
            AddHandler DataGridConsulta.KeyPress, AddressOf DataGridConsulta_KeyPress
            AddHandler DataGridConsulta.CurrentCellChanged, AddressOf DataGridConsulta_CurrentCellChanged
            AddHandler DataGridConsulta.MouseUp, AddressOf DataGridConsulta_MouseUp

            Me.Controls.Add(DataGridConsulta)
            DataGridConsulta.Dock = DockStyle.Fill
            DataGridConsulta.ReadOnly = True
            MontarGrid()
        End If
    End Sub
    ''' <summary>
    ''' Only the single key just pressed is searched. For example, "a" becomes "A" and is located
    ''' with the CasePartialKey option. Whitespace becomes "" and no search is made.
    ''' </summary>
    Public Sub DataGridConsulta_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        '::-Pesquisa um registro -:
        CampoValue = e.KeyChar.ToString.Trim.ToUpper
        If CampoValue <> "" Then
            pQuery.Locate(CampoFieldName, CampoValue, cBancoDados.LocateOptions.CasePartialKey)
            DataGridConsulta.CurrentRowIndex = pQuery.RecNo
            PreencherDescricao()
        End If
    End Sub
    Private Sub Avancar()
        Dim vEditResultado As frmModeloResultado = Main.Forms.TransformaNameEmForm(fNameFormResultado.Name)
        Dim PosicaoAnterior As Int32
        vEditResultado.pQueryAux = pQuery
        ' A RecNo below zero means there is no current record.
        If pQuery.RecNo >= 0 Then
            If Valida() Then
                Main.Forms.AbreForm(vEditResultado)

                ' The position is read after the result form has been opened. It is restored after
                ' the refresh and rebind.
                PosicaoAnterior = pQuery.RecNo
                pQuery.Refresh()
                DataGridConsulta.DataSource = pQuery.Dados
                If PosicaoAnterior >= 0 Then
                    DataGridConsulta.CurrentRowIndex = PosicaoAnterior
                    PreencherDescricao()
                End If
                RetornaaoForm()
            Else
                Main.Msg.msgInformation("Não existe registro para esse filtro!")
            End If
        Else
            Main.Msg.msgInformation("Não existe registro para esse filtro!")
        End If
    End Sub
    Sub DataGridConsulta_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        pColunaGrid = DataGridConsulta.HitTest(e.X, e.Y).Column
        If Not ckAjuda.Checked Then
            ' A click in a data column only records the column. A click outside them, such as on
            ' the row header, advances when a row is selected and help mode is off.
            If pBotaoResultado And DataGridConsulta.HitTest(e.X, e.Y).Column = -1 Then
                If DataGridConsulta.CurrentRowIndex > -1 Then Avancar()
            End If
        End If
    End Sub
End Class
