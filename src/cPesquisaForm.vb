''' <summary>
''' Closes the search form from either button, leaving mAplicacao.cancelado at "0" after Cancelar
''' and "1" after Confirmar for the caller to read.
''' </summary>
Public Class cPesquisaForm
    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        mAplicacao.cancelado = "0"
        Me.Close()
    End Sub

    Private Sub btnConfirmar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfirmar.Click
        mAplicacao.cancelado = "1"
        Me.Close()
    End Sub
End Class
