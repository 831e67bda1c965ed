''' <summary>
''' Shows a month as a grid of day buttons and lets the user step between months, enabling only the
''' days that a derived form reports as having entries. On load it takes today's date, works back to
''' the weekday of the 1st, then calls MarcaAgenda (which runs the overridable montaSQL) before
''' ArrumaCalendario, which numbers each button by its Tag and asks the overridable RespostaLocate
''' about each day. Each layout pass records the weekday of next month's 1st and the Tag of the
''' current 1st. MesProximo and MesAnterior start from those fields instead of recomputing from a
''' date, so a layout must run before either is called. Clicking a day copies year, month and day to
''' mFiltro and hands off to the overridable ClickBotao.
''' </summary>
Public Class frmModeloData
    Inherits SistemaRecordatorio.frmModeloForm
    ''' <summary>
    ''' Ano and Mes hold the displayed month, and diaSemana uses 0 for Sunday. diaSemanaPro and
    ''' diaSemanaAnt carry weekday data from one layout to the next month change.
    ''' </summary>
    Protected Ano, Mes, dia, diaSemana, diaSemanaPro, diaSemanaAnt, ultimodiaMes As Integer
    ''' <summary>
    ''' Created with the form and left for derived forms; nothing in this class reads it.
    ''' </summary>
    Protected pqueryAgenda As New cBancoDados.TQuery
    Protected Sub Chamaarrumacao()
        Dim DiasMes, semana1dia As Integer
        DiasMes = DateTime.DaysInMonth(Ano, Mes)
        semana1dia = retornaSemana1dia(dia, diaSemana)
        ' MarcaAgenda runs before the layout, so whatever montaSQL prepares is in place when
        ' RespostaLocate is asked about each day.
        MarcaAgenda()
        ArrumaCalendario(semana1dia, DiasMes)
    End Sub

    Protected Sub ArrumacaoLabel()
        lblAno.Text = Ano
        ' Mes runs from 1 to 12. A value outside that range matches no case and leaves lblMes
        ' unchanged.
        Select Case Mes - 1
            Case 0
                lblMes.Text = "Janeiro"
            Case 1
                lblMes.Text = "Fevereiro"
            Case 2
                lblMes.Text = "Março"
            Case 3
                lblMes.Text = "Abril"
            Case 4
                lblMes.Text = "Maio"
            Case 5
                lblMes.Text = "Junho"
            Case 6
                lblMes.Text = "Julho"
            Case 7
                lblMes.Text = "Agosto"
            Case 8
                lblMes.Text = "Setembro"
            Case 9
                lblMes.Text = "Outubro"
            Case 10
                lblMes.Text = "Novembro"
            Case 11
                lblMes.Text = "Dezembro"
        End Select
    End Sub
    ''' <summary>
    ''' semana is the weekday of the 1st (0 Sunday to 6 Saturday) and ultimodia is the month length.
    ''' A button with Tag t shows day t - semana, so the 1st sits at Tag semana + 1. For example,
    ''' with semana 3 the 1st is at Tag 4 and the 30th at Tag 33. Cells whose day would fall below 1
    ''' or above ultimodia stay blank.
    ''' </summary>
    Protected Sub ArrumaCalendario(ByVal semana As Integer, ByVal ultimodia As Integer)
        Dim pdia As Integer
        Dim dia As Integer = semana
        ArrumacaoLabel()
        For pdia = 0 To Me.Controls.Count - 1
            If TypeOf Me.Controls(pdia) Is Button Then
                ' Buttons with a zero Tag are not day cells and keep their state. Every day cell
                ' is first reset to blank, pale and disabled.
                If Me.Controls(pdia).Tag <> 0 Then
                    Me.Controls(pdia).Text = ""
                    Me.Controls(pdia).BackColor = Color.PaleTurquoise
                    Me.Controls(pdia).Enabled = False
                    If (Me.Controls(pdia).Tag - 1) = semana Then
                        Me.Controls(pdia).Text = Convert.ToString(Convert.ToInt16(Me.Controls(pdia).Tag) - semana)
                        ' A day turns red and enabled only when RespostaLocate returns True for
                        ' its text. The base version returns False, so without an override every
                        ' day stays disabled.
                        If RespostaLocate(Me.Controls(pdia).Text) Then
                            Me.Controls(pdia).ForeColor = Color.Red
                            Me.Controls(pdia).BackColor = Color.White
                            Me.Controls(pdia).Enabled = True
                            Me.Controls(pdia).Font = New Font("Tahoma", 10, FontStyle.Bold)
                        Else
                            Me.Controls(pdia).ForeColor = Color.Black
                            Me.Controls(pdia).BackColor = Color.PaleTurquoise
                            Me.Controls(pdia).Enabled = False
                            Me.Controls(pdia).Font = New Font("Tahoma", 10, FontStyle.Bold)
                        End If
                    Else
                        If (Me.Controls(pdia).Tag - 1) > semana Then
                            Dim diatexto As Integer = Convert.ToString(Convert.ToInt16(Me.Controls(pdia).Tag) - semana)
                            If diatexto <= ultimodia Then
                                Me.Controls(pdia).Text = diatexto
                                If RespostaLocate(Me.Controls(pdia).Text) Then
                                    Me.Controls(pdia).ForeColor = Color.Red
                                    Me.Controls(pdia).Enabled = True
                                    Me.Controls(pdia).BackColor = Color.White
                                    Me.Controls(pdia).Font = New Font("Tahoma", 10, FontStyle.Bold)
                                Else
                                    Me.Controls(pdia).ForeColor = Color.Black
                                    Me.Controls(pdia).Enabled = False
                                    Me.Controls(pdia).BackColor = Color.PaleTurquoise
                                    Me.Controls(pdia).Font = New Font("Tahoma", 10, FontStyle.Bold)
                                End If
                                If diatexto = ultimodia Then
                                    ' Tag mod 7 is the weekday after the last day, which is the
                                    ' 1st of next month. With semana 3 and 31 days, the last day
                                    ' is at Tag 34, and 34 mod 7 gives 6, Saturday.
                                    diaSemanaPro = Convert.ToString(Convert.ToInt16(Me.Controls(pdia).Tag) Mod 7)
                                End If
                            End If
                        End If
                    End If
                End If
                ' Stores the Tag of the cell that holds the 1st, which equals semana + 1.
                ' MesAnterior derives the previous month's last weekday from it.
                If Me.Controls(pdia).Text = "1" Then
                    diaSemanaAnt = Convert.ToString(Convert.ToInt16(Me.Controls(pdia).Tag))
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Steps back from day dia to the 1st, turning the weekday back one per step with wrap from 0
    ''' to 6, and returns the weekday of the 1st. Example: the 15th on a Wednesday (3) goes back 14
    ''' steps and returns 3. With dia 1 the loop does not run and semana comes back unchanged.
    ''' </summary>
    Protected Function retornaSemana1dia(ByVal dia As Integer, ByVal semana As Integer) As Integer
        While (dia > 1)
            If semana = 0 Then
                semana = 6
            Else
                semana -= 1
            End If
            dia -= 1
        End While
        Return semana
    End Function
    ''' <summary>
    ''' Returns True at the first disabled CheckBox directly on the form. Returns False if none is
    ''' disabled or there are none.
    ''' </summary>
    Protected Function VerificaHabilitaCheck() As Boolean
        Dim pcount As Integer
        For pcount = 0 To Me.Controls.Count - 1
            If TypeOf Me.Controls(pcount) Is CheckBox Then
                If Me.Controls(pcount).Enabled = False Then
                    Return True
                End If
            End If
        Next
        Return False
    End Function
    Private Sub frmModeloData_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Ano = Today.Year
        Mes = Today.Month
        ' DayOfWeek converts to 0 for Sunday through 6 for Saturday, the numbering the layout
        ' uses.
        diaSemana = System.DateTime.Today.DayOfWeek
        dia = System.DateTime.Today.Day
        Chamaarrumacao()
    End Sub
    Protected Sub MesProximo()
        If Mes = 12 Then
            Mes = 1
            Ano += 1
        Else
            Mes = Mes + 1
        End If
        Dim DiasMes, semana1dia As Integer
        DiasMes = DateTime.DaysInMonth(Ano, Mes)
        ' diaSemanaPro already is the weekday of the new 1st, so with dia 1 retornaSemana1dia just
        ' returns it.
        semana1dia = retornaSemana1dia(1, diaSemanaPro)
        MarcaAgenda()
        ArrumaCalendario(semana1dia, DiasMes)
    End Sub
    Protected Sub MesAnterior()
        Dim semana1dia As Integer
        If (Mes = 1) Then
            Mes = 12
            Ano = Ano - 1
        Else
            Mes = Mes - 1
        End If
        Dim DiasMes As Integer = DateTime.DaysInMonth(Ano, Mes)
        ' diaSemanaAnt holds semana + 1 of the month just left, so subtracting 2 gives the weekday
        ' of the previous month's last day, with -1 wrapping to 6. For example, a month starting
        ' Sunday stored 1, giving 6. Walking back 29 days through a 30-day month then lands on 5,
        ' Friday, for its 1st.
        diaSemanaAnt -= 2
        If diaSemanaAnt = -1 Then
            diaSemanaAnt = 6
        End If
        semana1dia = retornaSemana1dia(DiasMes, diaSemanaAnt)
        MarcaAgenda()
        ArrumaCalendario(semana1dia, DiasMes)
    End Sub

    Private Sub Button44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button44.Click
        MesProximo()

    End Sub

    Private Sub Button45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button45.Click
        MesAnterior()
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' Only the toolbar button with tooltip Sair is handled, and it closes the form.
        Select Case e.Button.ToolTipText
            Case "Sair"
                Me.Close()
        End Select
    End Sub
    Public Sub MarcaAgenda()
        ' ultimodiaMes is refreshed for the month being shown before montaSQL runs, so overrides
        ' can rely on it.
        ultimodiaMes = DateTime.DaysInMonth(Ano, Mes)
        montaSQL()
    End Sub
    ''' <summary>
    ''' Empty hook where a derived form prepares its data for Ano and Mes.
    ''' </summary>
    Protected Overridable Sub montaSQL()
    End Sub
    ''' <summary>
    ''' Empty hook a derived form fills in to react to a chosen day.
    ''' </summary>
    Protected Overridable Sub ClickBotao()
    End Sub
    ''' <summary>
    ''' Has no Return statement, so this base version yields False for every day.
    ''' </summary>
    Protected Overridable Function RespostaLocate(ByVal textoLocate As String) As Boolean
    End Function
    ''' <summary>
    ''' Day buttons are enabled only where RespostaLocate returned True, so the clicked text is a
    ''' day number. The date parts go into mFiltro before ClickBotao runs.
    ''' </summary>
    Private Sub btn1Dia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1Dia.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click, Button12.Click, Button13.Click, Button14.Click, Button15.Click, Button16.Click, Button17.Click, Button18.Click, Button19.Click, Button20.Click, Button21.Click, Button22.Click, Button23.Click, Button24.Click, Button25.Click, Button26.Click, Button27.Click, Button28.Click, Button29.Click, Button30.Click, Button31.Click, Button32.Click, Button33.Click, Button34.Click, Button35.Click, Button36.Click, Button37.Click, Button38.Click, Button39.Click, Button40.Click, Button41.Click, Button42.Click, Button43.Click
        mFiltro.AgendaAno = Ano
        mFiltro.AgendaMes = Mes
        mFiltro.AgendaDia = CType(sender, Button).Text
        ClickBotao()
    End Sub

End Class
