''' <summary>
''' Result form opened from frmModeloConsulta with the query in pQueryAux. The four free buttons of
''' frmModeloSair's toolbar start, cancel, save and go on; subclasses fill in what each does.
''' </summary>
Public Class frmModeloResultado
    Inherits frmModeloSair

    Public pQueryAux As cBancoDados.TQuery

    Public Sub New()
        MyBase.New()
        ToolBarButton13.ToolTipText = "Iniciar"
        ToolBarButton14.ToolTipText = "Cancelar"
        ToolBarButton15.ToolTipText = "Atualizar"
        ToolBarButton16.ToolTipText = "Avançar"
    End Sub

    Protected Overridable Sub Iniciar()
    End Sub

    Protected Overridable Sub Cancelar()
    End Sub

    Protected Overridable Sub Atualizar()
    End Sub

    Protected Overridable Sub avancar()
    End Sub

    Private Sub ToolBar2_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar2.ButtonClick
        Select Case e.Button.ToolTipText
            Case "Iniciar"
                Iniciar()
            Case "Cancelar"
                Cancelar()
            Case "Atualizar"
                Atualizar()
            Case "Avançar"
                avancar()
        End Select
    End Sub

    Private Sub frmModeloResultado_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Iniciar()
    End Sub
End Class
