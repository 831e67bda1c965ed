''' <summary>
''' Builds a panel of checkbox and value-box pairs linked by a shared Tag, and turns each checkbox
''' click into an insert, update or delete through overridable hooks that do nothing here. A click
''' disables the pair, which marks a pending change and stops it being toggled again. Atualizar
''' commits the database transaction and Cancelar rolls it back, and both re-enable the controls. On
''' closing, any disabled checkbox counts as unsaved work, so the user is asked whether to save.
''' Subclasses load data by overriding QueryInicio, which runs on Load, and supply the record hooks.
''' </summary>
Public Class frmModeloCheck
    Inherits frmModeloResultado
#Region "Variaveis"
    ''' <summary>
    ''' None of these query objects is used by the code in this class.
    ''' </summary>
    Protected fQueryInsere As New cBancoDados.TQuery
    Protected fQueryDelete As New cBancoDados.TQuery
    Protected fQuery As New cBancoDados.TQuery
    Protected fQueryAssociacao As New cBancoDados.TQuery
    ''' <summary>
    ''' Of these layout values, only fwidth is read here, as the gap between a checkbox and its
    ''' value box.
    ''' </summary>
    Protected fTop As Integer = 1
    Protected fLeft As Integer = 1
    Protected fwidth As Integer = 210
    Protected fHeight As Integer = 20
    Protected constSQLSelectResultado As String
    Protected constSQLInsertResultado As String
    Protected constSQLupdateResultado As String
#End Region

#Region "Sub-Rotinas"
    Protected Overrides Sub Iniciar()
    End Sub

    ''' <summary>
    ''' The rollback comes first. Every box is then unchecked, MarcaCheck(True) lets a subclass
    ''' re-check the stored state, and everything is re-enabled so VerificaHabilitaCheck stops
    ''' reporting pending work.
    ''' </summary>
    Protected Overrides Sub Cancelar()
        cBancoDados.TDatabase.rollback()
        CheckedCheck(False)
        MarcaCheck(True)
        HabilitaCheck(True)
    End Sub
    Protected Overridable Sub QueryInicio()
    End Sub
    ''' <summary>
    ''' Re-enabling after the commit clears the disabled state that the closing check treats as
    ''' unsaved.
    ''' </summary>
    Protected Overrides Sub Atualizar()
        cBancoDados.TDatabase.Commit()
        HabilitaCheck(True)

    End Sub

    Protected Overrides Sub avancar()

    End Sub

    Public Sub myCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' This stays "1" if no value box carries the checkbox's Tag.
        Dim pEvalue As String = "1"
        ' If several value boxes share the Tag, each is disabled and the last one's text wins.
        For i = 0 To pnlAssociacao.Controls.Count - 1
            If TypeOf (pnlAssociacao.Controls(i)) Is TextBox Then
                If CType(pnlAssociacao.Controls(i), TextBox).Tag = CType(sender, CheckBox).Tag Then
                    CType(pnlAssociacao.Controls(i), TextBox).Enabled = False
                    CType(pnlAssociacao.Controls(i), TextBox).BackColor = Color.Gainsboro
                    pEvalue = CType(pnlAssociacao.Controls(i), TextBox).Text
                End If
            End If

        Next
        With CType(sender, CheckBox)
            ' Checked already holds the state after the click. A checked box inserts or updates
            ' with the box value. An unchecked box deletes, always passing "1".
            If .Checked Then
                If Not (Verificaregistro(CType(sender, CheckBox).Tag)) Then
                    insereRegistro(CType(sender, CheckBox).Tag, pEvalue)
                Else
                    atualizaRegistro(CType(sender, CheckBox).Tag, pEvalue)
                End If
            Else
                apagaRegistro(CType(sender, CheckBox).Tag, "1")
            End If
            ' A disabled checkbox is the pending-change marker that VerificaHabilitaCheck looks
            ' for.
            .Enabled = False
            .BackColor = Color.Gainsboro
        End With
    End Sub

#End Region
#Region "Criação Check"
    ''' <summary>
    ''' Each call overwrites myCheck and myTextBox, so they hold only the latest pair. The click
    ''' handler finds partners by Tag instead. Setting Checked in code raises CheckedChanged, not
    ''' Click, so building the panel writes no records.
    ''' </summary>
    Protected Sub criacaoCheck(ByVal ntop As Integer, ByVal nLeft As Integer, ByVal nHeight As Integer, ByVal nWidth As Integer, ByVal nText As String, ByVal ni As String, ByVal nBoolean As Boolean)
        myCheck = New CheckBox
        myTextBox = New TextBox
        AddHandler myCheck.Click, AddressOf myCheck_Click
        pnlAssociacao.Controls.Add(myCheck)
        myCheck.Left = nLeft
        myCheck.Top = ntop
        myCheck.Height = nHeight
        myCheck.Width = nWidth
        myCheck.Text = nText
        myCheck.Tag = ni
        myCheck.Checked = nBoolean

        pnlAssociacao.Controls.Add(myTextBox)


        ' The value box sits fwidth (210 px) right of the checkbox. For example, nLeft 1 puts it
        ' at 211, and with width 27 it ends at 238, inside the 289 px panel.
        myTextBox.Left = nLeft + fwidth
        myTextBox.Top = ntop
        myTextBox.Width = 27
        myTextBox.Text = "1"
        myTextBox.Tag = ni
        myTextBox.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        myTextBox.BackColor = Color.PaleTurquoise


    End Sub



    ''' <summary>
    ''' Works like criacaoCheck, but the value box starts with nvalor instead of "1", so stored
    ''' values can be shown.
    ''' </summary>
    Protected Sub criacaoCheckcomValor(ByVal ntop As Integer, ByVal nLeft As Integer, ByVal nHeight As Integer, ByVal nWidth As Integer, ByVal nText As String, ByVal ni As String, ByVal nBoolean As Boolean, ByVal nvalor As String)
        myCheck = New CheckBox
        myTextBox = New TextBox
        AddHandler myCheck.Click, AddressOf myCheck_Click
        pnlAssociacao.Controls.Add(myCheck)
        myCheck.Left = nLeft
        myCheck.Top = ntop
        myCheck.Height = nHeight
        myCheck.Width = nWidth
        myCheck.Text = nText
        myCheck.Tag = ni
        myCheck.Checked = nBoolean

        pnlAssociacao.Controls.Add(myTextBox)


        myTextBox.Left = nLeft + fwidth

        myTextBox.Top = ntop
        myTextBox.Width = 27
        myTextBox.Text = nvalor
        myTextBox.Tag = ni
        myTextBox.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        myTextBox.BackColor = Color.PaleTurquoise


    End Sub

#End Region
#Region "Rotinas"
    Protected Overridable Sub insereRegistro(ByVal pTag As String, ByVal pvalue As String)
    End Sub

    Protected Overridable Sub atualizaRegistro(ByVal pTag As String, ByVal pvalue As String)

    End Sub

    Protected Overridable Sub apagaRegistro(ByVal pTag As String, ByVal pvalue As String)

    End Sub
    Protected Overridable Sub MarcaCheck(ByVal nBoolean As Boolean)
    End Sub
    ''' <summary>
    ''' With this default, myCheck_Click always inserts unless a subclass overrides it.
    ''' </summary>
    Protected Overridable Function Verificaregistro(ByVal pTag As String) As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Only checkboxes change, and their Click handler does not fire.
    ''' </summary>
    Protected Sub CheckedCheck(ByVal nBoolean As Boolean)
        For i = 0 To pnlAssociacao.Controls.Count - 1
            If TypeOf (pnlAssociacao.Controls(i)) Is CheckBox Then
                CType(pnlAssociacao.Controls(i), CheckBox).Checked = nBoolean
            End If
        Next
    End Sub
    ''' <summary>
    ''' The background turns PaleTurquoise whether nboolean is True or False.
    ''' </summary>
    Protected Sub HabilitaCheck(ByVal nboolean As Boolean)
        For i = 0 To pnlAssociacao.Controls.Count - 1
            If TypeOf (pnlAssociacao.Controls(i)) Is CheckBox Then

                CType(pnlAssociacao.Controls(i), CheckBox).Enabled = nboolean
                CType(pnlAssociacao.Controls(i), CheckBox).BackColor = Color.PaleTurquoise
            End If
            If TypeOf (pnlAssociacao.Controls(i)) Is TextBox Then
                CType(pnlAssociacao.Controls(i), TextBox).Enabled = nboolean
                CType(pnlAssociacao.Controls(i), TextBox).BackColor = Color.PaleTurquoise
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns True at the first disabled checkbox. An empty panel gives False.
    ''' </summary>
    Protected Function VerificaHabilitaCheck() As Boolean
        For i = 0 To pnlAssociacao.Controls.Count - 1
            If TypeOf (pnlAssociacao.Controls(i)) Is CheckBox Then

                If Not CType(pnlAssociacao.Controls(i), CheckBox).Enabled Then
                    Return True
                End If
            End If

        Next
        Return False
    End Function

#End Region

    Private Sub frmModeloCheck_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        QueryInicio()
    End Sub

    ''' <summary>
    ''' The close is never cancelled. The choice only decides whether pending changes are committed
    ''' or rolled back.
    ''' </summary>
    Private Sub frmModeloCheck_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If VerificaHabilitaCheck() Then
            If Main.Msg.msgConfirma("Deseja salvar antes de sair", True) Then
                Atualizar()
            Else
                Cancelar()
            End If
        End If
    End Sub
End Class
