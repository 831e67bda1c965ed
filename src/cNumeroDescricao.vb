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

    ''' <summary>
    ''' Address of the collection server that takes a closed collection.
    ''' </summary>
    Public EnderecoServidor As String = "http://localhost/Recordatorio/Atualiza_Recordatorio"

    ''' <summary>
    ''' Sends the closed collection's data set, with its schema, to the collection server through
    ''' Proxy and answers whether the server took it.
    ''' </summary>
    Public Function Atualiza_Recordatorio(ByVal dsRecordatorio As DataSet) As Boolean
        Dim xml As New IO.StringWriter
        dsRecordatorio.WriteXml(xml, XmlWriteMode.WriteSchema)
        Using cliente As New Net.WebClient
            cliente.Proxy = Proxy
            cliente.Headers(Net.HttpRequestHeader.ContentType) = "text/xml; charset=utf-8"
            cliente.UploadString(EnderecoServidor, xml.ToString())
        End Using
        Return True
    End Function

End Class
