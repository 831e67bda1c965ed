Module Main
    Public oTransferencia As cTransferencia
    Public Forms As cFormsCollection
    Public Msg As cMensagem
    Public fFormLiberado As Boolean = False ' estado inicial do sistema

    <STAThread()> _
    Sub main()

        ' Carrega colecao de mensagens do sistema
        Msg = New cMensagem

        'abre a conexao com o banco
        cBancoDados.TDatabase.Connected = True

        Forms = New cFormsCollection
        ' Opens the main screen modally; when it closes, main returns and the application ends.
        Forms.AbreFormModal("frmPrincipal")

    End Sub

End Module
