''' <remarks>
''' Já que tem um id significativo e duma descrição e mais seis
''' </remarks>
Public Class cNumeroDescricao4

    ''' <summary>
    ''' With no As clause, numero is Object and keeps whatever the constructor receives, number or
    ''' not.
    ''' </summary>
    Public numero
    Public Descricao, Descricao1, Descricao2, Descricao3, Descricao4, Descricao5, Descricao6 As String

    ''' <summary>
    ''' Each argument is stored in the field of the matching name without checks, so Nothing is kept
    ''' as given.
    ''' </summary>
    Sub New(ByVal Novonumero As Object, ByVal NovaDescricao As String, ByVal NovaDescricao1 As String, ByVal NovaDescricao2 As String, ByVal NovaDescricao3 As String, ByVal NovaDescricao4 As String, ByVal NovaDescricao5 As String, ByVal NovaDescricao6 As String)
        numero = Novonumero
        Descricao = NovaDescricao
        Descricao1 = NovaDescricao1
        Descricao2 = NovaDescricao2
        Descricao3 = NovaDescricao3
        Descricao4 = NovaDescricao4
        Descricao5 = NovaDescricao5
        Descricao6 = NovaDescricao6
    End Sub

    ''' <summary>
    ''' Only Descricao is returned, so Descricao1 through Descricao6 never appear in the text form.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Descricao
    End Function

End Class
