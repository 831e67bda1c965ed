Imports System.Security.Cryptography

''' <summary>
''' Symmetric file cipher (AES) keyed by a number: Decifrar undoes Cifrar with the same key.
''' </summary>
Public Class cCriptografia
    ''' <summary>
    ''' A 32-byte AES key and a 16-byte vector; criaChave has to set both before Cifrar or Decifrar
    ''' is called.
    ''' </summary>
    Private fChave As Byte()
    Private fVetor As Byte()

    Public Sub criaChave(ByVal numero As Long)
        ' The same numero always gives the same key and vector. Both come from one derived byte
        ' stream, the key first and then the vector, so the order of the two GetBytes calls
        ' matters.
        Dim derivacao As New Rfc2898DeriveBytes(CStr(numero), Text.Encoding.ASCII.GetBytes(mAplicacao.constAplicacao))
        fChave = derivacao.GetBytes(32)
        fVetor = derivacao.GetBytes(16)
    End Sub

    Public Sub Cifrar(ByVal entrada As String, ByVal saida As String)
        Using aes As Aes = Aes.Create()
            Transformar(entrada, saida, aes.CreateEncryptor(fChave, fVetor))
        End Using
    End Sub

    Public Sub Decifrar(ByVal entrada As String, ByVal saida As String)
        Using aes As Aes = Aes.Create()
            Transformar(entrada, saida, aes.CreateDecryptor(fChave, fVetor))
        End Using
    End Sub

    Private Sub Transformar(ByVal entrada As String, ByVal saida As String, ByVal transformacao As ICryptoTransform)
        ' Disposal runs in reverse order: cripto closes first and writes its final padded block
        ' into destino before destino closes. saida is created or overwritten.
        Using origem As New IO.FileStream(entrada, IO.FileMode.Open, IO.FileAccess.Read), _
              destino As New IO.FileStream(saida, IO.FileMode.Create), _
              cripto As New CryptoStream(destino, transformacao, CryptoStreamMode.Write)
            origem.CopyTo(cripto)
        End Using
    End Sub
End Class
