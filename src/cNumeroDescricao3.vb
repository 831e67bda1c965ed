''' <summary>
''' Pairs an untyped number with two descriptions; ToString returns only the first, so the number
''' and Descricao2 stay out of the item's text form.
''' </summary>
Public Class cNumeroDescricao3

    Public numero
    Public Descricao, Descricao2 As String

    Sub New(ByVal Novonumero As Object, ByVal NovaDescricao As String, ByVal NovaDescricao2 As String)
        numero = Novonumero
        Descricao = NovaDescricao
        Descricao2 = NovaDescricao2
    End Sub

    Public Overrides Function ToString() As String
        Return Descricao
    End Function

End Class
