''' <summary>
''' Stores a start and an end value of any type with a description; ToString returns only Descricao,
''' so the text form never shows either value.
''' </summary>
Public Class cIndiceDescricao

    Public ValorIni, ValorFim
    Public Descricao As String

    Sub New(ByVal NovoValorIni As Object, ByVal NovaDescricao As String, ByVal NovoValorFim As Object)
        ValorIni = NovoValorIni
        ValorFim = NovoValorFim
        Descricao = NovaDescricao
    End Sub

    Public Overrides Function ToString() As String
        Return Descricao
    End Function

End Class
