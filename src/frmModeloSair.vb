''' <summary>
''' Toolbar buttons are matched by tooltip text; the "Sair" button closes this form unless Help,
''' passed the button's ImageList1 image, returns True.
''' </summary>
Public Class frmModeloSair
    Inherits frmModeloForm

    Private Sub ToolBar2_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar2.ButtonClick
        Select Case e.Button.ToolTipText
            Case "Sair"
                If Help("Volta para tela anterior", ImageList1, e.Button.ImageIndex) Then
                    Exit Sub
                End If

                Me.Close()

        End Select
    End Sub
End Class
