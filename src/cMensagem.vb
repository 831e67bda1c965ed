''' <summary>
''' The program's message boxes, captioned with the application's name.
''' </summary>
Public Class cMensagem

    Public Sub msgErro(ByVal texto As String)
        MessageBox.Show(texto, mMensagem.constNomeAplicacao, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Public Sub msgInformation(ByVal texto As String)
        MessageBox.Show(texto, mMensagem.constNomeAplicacao, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Answers whether Yes was chosen; padraoSim makes Yes the default button.
    ''' </summary>
    Public Function msgConfirma(ByVal texto As String, ByVal padraoSim As Boolean) As Boolean
        Return MessageBox.Show(texto, mMensagem.constNomeAplicacao, MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                               If(padraoSim, MessageBoxDefaultButton.Button1, MessageBoxDefaultButton.Button2)) = DialogResult.Yes
    End Function

End Class
