''' <summary>
''' Builds a search dialog at runtime and turns what the user picks into one SQL query. Callers
''' register columns, tables and fixed filters through the append-only properties. Each
''' AdicionaCampos call adds one searchable field to a set of parallel lists and, when it is
''' visible, draws a framed label, an operator combo and a value input on the form's panel. Every
''' control's Tag holds its field's list index, so the change handlers write the chosen operator
''' fragments and the typed value back into the matching slots. montaSql then joins columns, tables,
''' fixed filters and every complete typed filter into one statement and opens it.
''' </summary>
Public Class cPesquisa
    ''' <summary>
    ''' Controls are added to this form's pnlPesquisa while fields are registered, so all
    ''' AdicionaCampos calls must come before criar shows it.
    ''' </summary>
    Private umForm As New cPesquisaForm
    ''' <summary>
    ''' fdescricaoCampo, fcampo, ftamanho, fopcao, fVisivel, fComboxOpcao and the three fvalorFiltro
    ''' lists are parallel: index n in each describes the nth field added, and montaSql and the
    ''' handlers rely on them keeping the same length and order.
    ''' </summary>
    Private fdescricaoCampo As New ArrayList
    Private fcampo As New ArrayList
    Private ftamanho As New ArrayList
    Private fopcao As New ArrayList
    Private fVisivel As New ArrayList
    ''' <summary>
    ''' Holds the caller's own option combo for each field, or DBNull for fields added through the
    ''' overload without one.
    ''' </summary>
    Private fComboxOpcao As New ArrayList
    Dim sql As New cBancoDados.TQuery
    Public fTexto As String
    Private fColunas As New ArrayList
    Private fTabelas As New ArrayList
    ''' <summary>
    ''' Text written before the value in the field's condition, such as " Like '"; it starts as " ",
    ''' which montaSql treats as "no operator chosen".
    ''' </summary>
    Private fvalorFiltroIni As New ArrayList
    ''' <summary>
    ''' Text written after the value, such as "%' ", closing the quote or wildcard opened by the
    ''' matching fvalorFiltroIni entry.
    ''' </summary>
    Private fvalorFiltroFim As New ArrayList
    ''' <summary>
    ''' Raw value per field as entered, formatted for SQL only later by valorFiltroSql.
    ''' </summary>
    Private fvalorFiltro As New ArrayList
    Private fFiltros As New ArrayList
    Public myTextBox As TextBox
    Public myDateTimePicker As DateTimePicker
    Public mycomboboxOpcao As ComboBox
    Private myLabel As Label
    Public myCombobox As ComboBox
    Private myPanel As Panel
    Private qoGrid As New cGrid
    Private fDescricao As String
    Private flinha As Integer
    ''' <summary>
    ''' Vertical layout cursor in pixels for the next field row; the same value is exposed as
    ''' pValorPulo.
    ''' </summary>
    Private fTop As Integer = 10
    Private fLoad As Boolean = False
    Private p As String

    ''' <summary>
    ''' Field kind: it picks the input control in criacaoTextBox, the operator list in montacombobox
    ''' and, for Inteiro and numero, the numeric formatting in valorFiltroSql.
    ''' </summary>
    Public Enum eOpcao As Integer
        Data = 0
        Inteiro = 1
        numero = 2
        letra = 3
        Combo = 4
        Hora = 5
    End Enum

    Public Sub criar()
        umForm.ShowDialog()
    End Sub
    Public Property pValorPulo() As Integer
        Get
            Return fTop
        End Get
        Set(ByVal value As Integer)
            fTop = value
        End Set
    End Property
    ''' <summary>
    ''' Untyped property whose setter appends instead of replacing, so each assignment adds one more
    ''' table; the getter returns the whole list. pFiltros and pColunas below work the same way.
    ''' </summary>
    Public Property pTabelas()
        Get
            Return fTabelas
        End Get
        Set(ByVal value)
            fTabelas.Add(value)
        End Set
    End Property
    Public Property pFiltros()
        Get
            Return fFiltros
        End Get
        Set(ByVal value)
            fFiltros.Add(value)
        End Set
    End Property
    Public Property pColunas()
        Get
            Return fColunas
        End Get
        Set(ByVal value)
            fColunas.Add(value)
        End Set
    End Property

    Protected Overridable Sub Configuracao()

    End Sub
    ''' <summary>
    ''' Chooses the input by kind: a DateTimePicker for Data and Hora, the caller's combo for Combo
    ''' (moved onto the panel and repositioned), otherwise a new TextBox. Tag = ni is what lets the
    ''' handlers find the field's slots.
    ''' </summary>
    Private Sub criacaoTextBox(ByVal ntop As Integer, ByVal nLeft As Integer, ByVal nHeight As Integer, ByVal nWidth As Integer, ByVal ni As Integer)
        If fopcao(ni) = eOpcao.Data Or fopcao(ni) = eOpcao.Hora Then
            myDateTimePicker = New DateTimePicker
            AddHandler myDateTimePicker.ValueChanged, AddressOf myDateTimePicker_ValueChanged
            umForm.pnlPesquisa.Controls.Add(myDateTimePicker)
            With myDateTimePicker
                .Left = nLeft
                .Top = ntop
                If fopcao(ni) = eOpcao.Data Then
                    .Format = DateTimePickerFormat.Short
                Else
                    .Format = DateTimePickerFormat.Time
                End If

                .Height = nHeight
                ' The picker starts 20 wide; myDateTimePicker_ValueChanged widens it to 150 the
                ' first time a value is chosen.
                .Width = 20
                .Tag = ni
                .BackColor = Color.AntiqueWhite
                .Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
            End With
        Else
            If fopcao(ni) = eOpcao.Combo Then
                ' A Combo field needs a ComboBox in its fComboxOpcao slot, so it must be added
                ' through the overload that takes one.
                AddHandler CType(fComboxOpcao(ni), System.Windows.Forms.ComboBox).TextChanged, AddressOf mycomboboxOpcao_TextChanged
                umForm.pnlPesquisa.Controls.Add(CType(fComboxOpcao(ni), System.Windows.Forms.ComboBox))
                With CType(fComboxOpcao(ni), System.Windows.Forms.ComboBox)
                    .Left = nLeft
                    .Top = ntop
                    .Height = nHeight
                    .Width = nWidth
                    .Tag = ni
                    .BackColor = Color.AntiqueWhite
                End With
            Else
                myTextBox = New TextBox
                AddHandler myTextBox.TextChanged, AddressOf myTextBox_TextChanged
                umForm.pnlPesquisa.Controls.Add(myTextBox)
                With myTextBox
                    .Left = nLeft
                    .Top = ntop
                    .Height = nHeight
                    .Width = nWidth
                    .Text = ""
                    .Tag = ni
                    .BackColor = Color.AntiqueWhite
                    .Font = New Font("Microsoft Sans Serif", 10, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
                End With
            End If
        End If

    End Sub
    Private Sub criacaoLabel(ByVal ntop As Integer, ByVal nLeft As Integer, ByVal nHeight As Integer, ByVal nWidth As Integer, ByVal nText As String)
        myLabel = New Label
        umForm.pnlPesquisa.Controls.Add(myLabel)
        With myLabel
            .Left = nLeft
            .Top = ntop
            .Height = nHeight
            .Width = nWidth
            .Text = nText
            .Font = New Font("Microsoft Sans Serif", 10, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        End With
    End Sub
    Private Structure sLabel
        Dim LeftLabel As Integer
        Dim HeightLabel As Integer
        Dim WidthLabel As Integer
    End Structure
    Private Structure sTextBox
        Dim LeftTextBox As Integer
        Dim HeightTextBox As Integer
        Dim WidthTextBox As Integer
    End Structure
    Private Structure sComboBox
        Dim LeftComboBox As Integer
        Dim HeightComboBox As Integer
        Dim WidthComboBox As Integer
    End Structure
    Protected Sub CriacaoDinamica(ByVal ni As Integer, ByVal nlado As Boolean)
        Dim oLabel As sLabel
        Dim oTextBox As sTextBox
        Dim oComboBox As sComboBox
        'posição do ComboBox
        If nlado <> True Then
            oComboBox.LeftComboBox = 150
        Else
            oComboBox.LeftComboBox = 450
            pValorPulo = pValorPulo - 25 - 40
        End If

        oComboBox.HeightComboBox = 20
        oComboBox.WidthComboBox = 150
        'posição do Label
        If nlado <> True Then
            oLabel.LeftLabel = 10
        Else
            oLabel.LeftLabel = 310
        End If
        oLabel.HeightLabel = 20
        oLabel.WidthLabel = 140
        'posição do TextBox
        If nlado <> True Then
            oTextBox.LeftTextBox = 10
        Else
            oTextBox.LeftTextBox = 310
        End If
        oTextBox.HeightTextBox = 20
        oTextBox.WidthTextBox = ftamanho(ni)
        ' The frame is placed at the cursor minus 5, before the cursor advances, so it surrounds
        ' both the label/combo line and the input line.
        criacaoPanel(nlado)
        criacaoLabel(fTop, oLabel.LeftLabel, oLabel.HeightLabel, oLabel.WidthLabel, fdescricaoCampo(ni).ToString)
        criacaoComboBox(fTop, oComboBox.LeftComboBox, oComboBox.HeightComboBox, oComboBox.WidthComboBox, ni)
        ' The input sits 25 below the label and combo; the further 40 makes each row 65 pixels
        ' tall, which the 60-pixel frame fits inside.
        pValorPulo = pValorPulo + 25
        criacaoTextBox(fTop, oTextBox.LeftTextBox, oTextBox.HeightTextBox, oTextBox.WidthTextBox, ni)
        pValorPulo = pValorPulo + 40
        ' The panel is a sibling on pnlPesquisa rather than a container, so disabling it does not
        ' disable the inputs; SendToBack keeps it drawn behind them as a border.
        myPanel.SendToBack()

    End Sub
    ''' <summary>
    ''' The operator combo shares the field's Tag, and montacombobox fills its options according to
    ''' the field kind.
    ''' </summary>
    Private Sub criacaoComboBox(ByVal ntop As Integer, ByVal nLeft As Integer, ByVal nHeight As Integer, ByVal nWidth As Integer, ByVal ni As Integer)
        myCombobox = New ComboBox
        AddHandler myCombobox.TextChanged, AddressOf mycombobox_TextChanged
        umForm.pnlPesquisa.Controls.Add(myCombobox)
        With myCombobox
            .Left = nLeft
            .Top = ntop
            .Height = nHeight
            .Width = nWidth
            .Tag = ni
            .BackColor = Color.AntiqueWhite
            .Font = New Font("Microsoft Sans Serif", 10, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        End With
        montacombobox(CType(fopcao(ni), eOpcao), ni, myCombobox)
    End Sub
    ''' <summary>
    ''' Example: columns a and b, table t, fixed filter x&gt;0 and a typed filter on field nome with
    ''' fragments " Like '" and "%' " and value Jo give "SELECT a, b FROM t WHERE (1=1)  AND
    ''' (x&gt;0) AND (nome Like 'Jo%' )".
    ''' </summary>
    Public Function montaSql() As cBancoDados.TQuery
        Dim i As Integer = 0

        Dim qoSQL As New cBancoDados.TQuery

        fTexto = "SELECT "
        'adicionar campos
        For i = 0 To fColunas.Count - 1
            If i < fColunas.Count - 1 Then
                fTexto = fTexto & fColunas(i).ToString & ", "
            Else
                fTexto = fTexto & fColunas(i).ToString & " "
            End If

        Next

        fTexto += "FROM "
        'adicionar tabelas

        For i = 0 To fTabelas.Count - 1
            If i < fTabelas.Count - 1 Then
                fTexto = fTexto & fTabelas(i).ToString & ", "
            Else
                fTexto = fTexto & fTabelas(i).ToString & " "
            End If
        Next
        ' (1=1) lets every later condition start with AND, with no special case for the first one.
        fTexto += "WHERE (1=1) "
        'adicionar os filtros fixos
        For i = 0 To fFiltros.Count - 1
            fTexto = fTexto & " AND (" & (fFiltros(i).ToString) & ")"
        Next
        'adicionar filtros digitados

        For i = 0 To fvalorFiltro.Count - 1
            ' A typed filter is used only when both its operator fragment and its value are
            ' neither empty nor the " " placeholder, so a field with only one of the two set adds
            ' nothing.
            If fvalorFiltroIni(i).ToString <> " " And Not String.IsNullOrEmpty(fvalorFiltroIni(i).ToString) And Not String.IsNullOrEmpty(fvalorFiltro(i).ToString) And fvalorFiltro(i).ToString <> " " Then
                ' fcampo(i), fopcao(i) and fvalorFiltro(i) share the index i, which relies on the
                ' parallel-list order.
                fTexto = fTexto & " AND (" & (Convert.ToString(fcampo(i)) & (fvalorFiltroIni(i).ToString) & valorFiltroSql(i) & fvalorFiltroFim(i).ToString & ")")
            End If
        Next

        ' The statement also stays in the public fTexto after the query is opened and returned.
        qoSQL.SQL_Clear()
        qoSQL.SQL_Add(fTexto)
        qoSQL.Open()
        Return qoSQL
    End Function

    ''' <summary>
    ''' Numeric kinds are normalised to invariant form, and "1,5" becomes 1.5 after the comma is
    ''' changed to a dot. Text that does not parse is quoted instead, so "abc" becomes 'abc'.
    ''' </summary>
    Private Function valorFiltroSql(ByVal i As Integer) As String
        Dim valor As String = fvalorFiltro(i).ToString
        If fopcao(i) = eOpcao.Inteiro Or fopcao(i) = eOpcao.numero Then
            Dim numero As Decimal
            If Decimal.TryParse(valor.Trim().Replace(",", "."), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, numero) Then
                Return numero.ToString(Globalization.CultureInfo.InvariantCulture)
            End If
            Return "'" & valor.Replace("'", "''") & "'"
        End If
        ' For other kinds only embedded quotes are doubled, so O'Neil becomes O''Neil; the
        ' surrounding quotes come from the operator fragments.
        Return valor.Replace("'", "''")
    End Function

    Public Sub MontaGrid()

    End Sub
    ''' <summary>
    ''' vlinha is the list count before the appends, which makes it the new field's index in every
    ''' list and the Tag on its controls.
    ''' </summary>
    Public Sub AdicionaCampos(ByVal ndescricao As String, ByVal nCampo As String, ByVal nTamanho As Integer, ByVal nOpcao As eOpcao, ByVal nVisivel As Boolean, ByVal nVisivelPesquisa As Boolean, ByVal nLado As Boolean)
        Dim vlinha As Integer = fdescricaoCampo.Count
        fdescricaoCampo.Add(ndescricao)
        fcampo.Add(nCampo)
        ftamanho.Add(nTamanho)
        fopcao.Add(nOpcao)
        fComboxOpcao.Add(DBNull.Value)
        fVisivel.Add(nVisivel)
        If nVisivelPesquisa Then
            CriacaoDinamica(vlinha, nLado)
        End If
        ' Filter slots start as " ", the placeholder montaSql skips.
        fvalorFiltro.Add(" ")
        fvalorFiltroIni.Add(" ")
        fvalorFiltroFim.Add(" ")
    End Sub
    ''' <summary>
    ''' Same as the overload above, but it stores the caller's option combo, which a Combo field
    ''' requires.
    ''' </summary>
    Public Sub AdicionaCampos(ByVal ndescricao As String, ByVal nCampo As String, ByVal nTamanho As Integer, ByVal nOpcao As eOpcao, ByVal nVisivel As Boolean, ByVal nVisivelPesquisa As Boolean, ByRef ncomboboxopcao As System.Windows.Forms.ComboBox, ByVal nlado As Boolean)
        Dim vlinha As Integer = fdescricaoCampo.Count
        fdescricaoCampo.Add(ndescricao)
        fcampo.Add(nCampo)
        ftamanho.Add(nTamanho)
        fopcao.Add(nOpcao)
        fComboxOpcao.Add(ncomboboxopcao)
        fVisivel.Add(nVisivel)
        If nVisivelPesquisa Then
            CriacaoDinamica(vlinha, nlado)
        End If
        fvalorFiltro.Add(" ")
        fvalorFiltroIni.Add(" ")
        fvalorFiltroFim.Add(" ")
    End Sub
    ''' <summary>
    ''' The frame is 300x60 at x=5 for the left column or x=305 for the right, one pixel-offset
    ''' column wide.
    ''' </summary>
    Private Sub criacaoPanel(ByVal nlado As Boolean)

        myPanel = New Panel

        umForm.pnlPesquisa.Controls.Add(myPanel)
        If nlado = False Then
            myPanel.Left = 5
            myPanel.Top = pValorPulo - 5
        Else
            myPanel.Left = 305
            myPanel.Top = pValorPulo - 5
        End If
        myPanel.Height = 60
        myPanel.Width = 300
        myPanel.Enabled = False
        myPanel.BorderStyle = BorderStyle.FixedSingle
        myPanel.Font = New Font("Microsoft Sans Serif", 10, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))

    End Sub
    Private Sub frmModeloPesquisa_Closed(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Stores the chosen option's opening and closing fragments in the field's slots, found through
    ''' Tag.
    ''' </summary>
    Public Sub mycombobox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim valueCombo As ComboBox = DirectCast(sender, ComboBox)
        ' Typed text selects no item: it counts as the blank first item, so no filter is made.
        Dim opcao As cIndiceDescricao = CType(If(valueCombo.SelectedItem, valueCombo.Items(0)), cIndiceDescricao)
        fvalorFiltroIni(Convert.ToInt16(valueCombo.Tag)) = opcao.ValorIni
        fvalorFiltroFim(Convert.ToInt16(valueCombo.Tag)) = opcao.ValorFim
    End Sub
    Public Sub mycomboboxOpcao_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try


            Dim valueCombo As ComboBox = DirectCast(sender, ComboBox)
            ' Stores the selected option's numero as the raw value; if the selection or cast
            ' fails, the catch leaves the previous value in place.
            fvalorFiltro(Convert.ToInt16(valueCombo.Tag)) = CType(valueCombo.SelectedItem, cNumeroDescricao).numero
        Catch ex As Exception

        End Try
    End Sub
    Public Sub myDateTimePicker_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim valueCombo As DateTimePicker = DirectCast(sender, DateTimePicker)
        valueCombo.Width = 150
        If valueCombo.Format = DateTimePickerFormat.Time Then
            ' Time filters use 24-hour HH:mm:ss text.
            fvalorFiltro(Convert.ToInt16(valueCombo.Tag)) = valueCombo.Value.ToString("HH:mm:ss")
        Else
            ' Dates pass through the mDate helpers ddmmyyyy and then aaaammdd before being stored.
            fvalorFiltro(Convert.ToInt16(valueCombo.Tag)) = mDate.aaaammdd(mDate.ddmmyyyy((valueCombo.Text)))
        End If

    End Sub
    Public Sub myTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim valueCombo As TextBox = DirectCast(sender, TextBox)
        ' Stored as typed; quoting or numeric formatting happens in valorFiltroSql.
        fvalorFiltro(Convert.ToInt16(valueCombo.Tag)) = valueCombo.Text

    End Sub
    ''' <summary>
    ''' Every list starts with a blank option whose " " fragments make montaSql skip the field. Each
    ''' option carries an opening fragment, a label and a closing fragment.
    ''' </summary>
    Private Sub montacombobox(ByVal opcao As eOpcao, ByVal ni As Integer, ByVal ncombobox As ComboBox)

        If opcao = eOpcao.letra Then
            ncombobox.Items.Add(New cIndiceDescricao(" ", " ", " "))
            ' For example, "começa com" with value Jo produces " Like 'Jo%' ".
            ncombobox.Items.Add(New cIndiceDescricao(" Like '", "começa com", "%' "))
            ncombobox.Items.Add(New cIndiceDescricao(" = '", "é igual a", "' "))
            ncombobox.Items.Add(New cIndiceDescricao(" Like '%", "possui o Texto", "%' "))
            ncombobox.Items.Add(New cIndiceDescricao(" Like '%", "Termina com", "' "))
        ElseIf opcao = eOpcao.Data Then
            ncombobox.Items.Add(New cIndiceDescricao(" ", " ", " "))
            ncombobox.Items.Add(New cIndiceDescricao(" = '", "é igual a", "' "))
            ncombobox.Items.Add(New cIndiceDescricao(" > '", "é maior ", "' "))
            ncombobox.Items.Add(New cIndiceDescricao(" >= '", "é maior ou igual ", "' "))
            ncombobox.Items.Add(New cIndiceDescricao(" < '", "é menor ", "' "))
            ncombobox.Items.Add(New cIndiceDescricao(" <= '", "é menor ou igual ", "' "))
            ncombobox.Items.Add(New cIndiceDescricao(" <> '", "é diferente de", "' "))
        ElseIf opcao = eOpcao.Hora Then
            ncombobox.Items.Add(New cIndiceDescricao(" ", " ", " "))
            ncombobox.Items.Add(New cIndiceDescricao(" = '", "é igual a", "' "))
            ncombobox.Items.Add(New cIndiceDescricao(" <> '", "é diferente de", "' "))
        ElseIf opcao = eOpcao.Combo Then
            ncombobox.Items.Add(New cIndiceDescricao(" ", " ", " "))
            ncombobox.Items.Add(New cIndiceDescricao(" = '", "é igual a", "' "))
            ncombobox.Items.Add(New cIndiceDescricao(" <> '", "é diferente de", "' "))
        Else
            ncombobox.Items.Add(New cIndiceDescricao(" ", " ", " "))
            ncombobox.Items.Add(New cIndiceDescricao(" = ", "é igual a", " "))
            ncombobox.Items.Add(New cIndiceDescricao(" > ", "é maior ", " "))
            ncombobox.Items.Add(New cIndiceDescricao(" >= ", "é maior ou igual ", " "))
            ncombobox.Items.Add(New cIndiceDescricao(" < ", "é menor ", " "))
            ncombobox.Items.Add(New cIndiceDescricao(" <= ", "é menor ou igual ", " "))
            ncombobox.Items.Add(New cIndiceDescricao(" <> ", "é diferente de", " "))
        End If

    End Sub
End Class
