''' <summary>
''' Shows the rows of a SELECT (TempSQL) in a DataGridView, with the headers and widths given
''' per column.
''' </summary>
Public Class cGrid

    Public TempSQL As String
    Private fGrid As DataGridView

    ''' <summary>
    ''' nColunas: column name → "Header/width"; width 0 hides the column, which stays readable.
    ''' Only the first nQuantidade columns are made; nSomenteLeitura makes the grid read-only and
    ''' nLinhaInteira selects whole rows.
    ''' </summary>
    Public Sub SetupDataGridView(ByVal nForm As Form, ByVal nGrid As DataGridView, ByVal nColunas As Dictionary(Of String, String), ByVal nQuantidade As Integer, ByVal nSomenteLeitura As Boolean, ByVal nLinhaInteira As Boolean)
        fGrid = nGrid
        With fGrid
            .AutoGenerateColumns = False
            .Columns.Clear()
            .ReadOnly = nSomenteLeitura
            If nLinhaInteira Then
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            Else
                .SelectionMode = DataGridViewSelectionMode.CellSelect
            End If
            For Each coluna As KeyValuePair(Of String, String) In nColunas
                If .Columns.Count = nQuantidade Then Exit For
                Dim partes() As String = coluna.Value.Split("/"c)
                Dim nova As New DataGridViewTextBoxColumn
                nova.Name = coluna.Key
                nova.DataPropertyName = coluna.Key
                nova.HeaderText = partes(0)
                If CInt(partes(1)) > 0 Then
                    nova.Width = CInt(partes(1))
                Else
                    nova.Visible = False
                End If
                .Columns.Add(nova)
            Next
        End With
    End Sub

    Public Sub preencherGrid()
        fGrid.DataSource = cBancoDados.ExecutaSQLRetornaDSstr(TempSQL).Tables(0)
    End Sub

End Class
