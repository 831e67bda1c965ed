Public Class cNumeroDescricao

    Public numero
    Public Descricao As String
    Public Property Proxy As Net.WebProxy


    Sub New(ByVal Novonumero, ByVal NovaDescricao)
        numero = Novonumero
        Descricao = NovaDescricao
    End Sub

    ''' <summary>
    ''' Leaves numero and Descricao Nothing, so ToString returns Nothing until set.
    ''' </summary>
    Public Sub New()

    End Sub

    Public Overrides Function ToString() As String
        Return Descricao
    End Function

End Class
