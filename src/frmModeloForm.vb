''' <summary>
''' A base form with a help mode that a checkbox turns on and off, where TimerAjuda.Enabled is the
''' flag for that mode. While the timer runs, picAjuda blinks, and the protected Help overloads show
''' an explanation and return True. When the timer is off, they return False, so the caller can go
''' on with its normal action. One overload and P1_Click draw a temporary box on the form instead of
''' a message box, each as a white panel plus a slightly larger white button behind it, both tagged
''' "M". The box's OK button removes every top-level Panel or Button tagged "M", on a click or when
''' the button loses focus.
''' </summary>
Public Class frmModeloForm

    ''' <summary>
    ''' Each tick flips picAjuda's visibility, so while help mode is on the picture blinks at the
    ''' timer's interval.
    ''' </summary>
    Private Sub TimerAjuda_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerAjuda.Tick
        If picAjuda.Visible = True Then
            picAjuda.Visible = False
        Else
            picAjuda.Visible = True
        End If
    End Sub
   
    ''' <summary>
    ''' This handler has no Handles clause in this class; wherever it is attached to a click, it
    ''' closes the form.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub ckAjuda_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckAjuda.CheckStateChanged
        ckAjuda.Focus()
        ' Switching help mode off forces picAjuda visible before the timer stops, so the blink
        ' cannot freeze on the hidden state.
        If TimerAjuda.Enabled Then
            picAjuda.Visible = True
            TimerAjuda.Enabled = False
        Else
            TimerAjuda.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' In help mode, shows the button's caption and the text, e.g. "Botão - Salvar :", a blank
    ''' line, then "-" and the text. The boxed True or False tells the caller whether the click was
    ''' used for help.
    ''' </summary>
    Protected Function Help(ByVal cabecalho As Button, ByVal Texto As String) As Object
        If Me.TimerAjuda.Enabled = True Then
            ckAjuda.Focus()
            MsgBox("Botão - " & cabecalho.Text & " : " + vbCrLf + vbCrLf & "-" & Texto, MsgBoxStyle.Information, "Ajuda")
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Same as the Button overload, but the caption is passed as a string and the message is
    ''' prefixed "Campo - ".
    ''' </summary>
    Protected Function Help(ByVal cabecalho As String, ByVal Texto As String) As Object
        If Me.TimerAjuda.Enabled = True Then

            ckAjuda.Focus()
            MsgBox("Campo - " & cabecalho & " : " + vbCrLf + vbCrLf & "-" & Texto, MsgBoxStyle.Information, "Ajuda")
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Uses the toolbar button's ToolTipText as the caption; unlike the other message box
    ''' overloads, it does not move focus to ckAjuda.
    ''' </summary>
    Protected Function Help(ByVal cabecalho As ToolBarButton, ByVal Texto As String) As Object
        If Me.TimerAjuda.Enabled = True Then
            MsgBox("Botão do rodapé - " & cabecalho.ToolTipText & " : " + vbCrLf + vbCrLf & "-" & Texto, MsgBoxStyle.Information, "Ajuda")
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Prefixes the menu item's text with "Menu - ".
    ''' </summary>
    Protected Function Help(ByVal cabecalho As MenuItem, ByVal Texto As String) As Object

        If Me.TimerAjuda.Enabled = True Then

            ckAjuda.Focus()
            MsgBox("Menu - " & cabecalho.Text & " : " + vbCrLf + vbCrLf & "-" & Texto, MsgBoxStyle.Information, "Ajuda")
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' The caption is shown without a prefix; the PictureBox argument is never read and only
    ''' selects this overload.
    ''' </summary>
    Protected Function Help(ByVal cabecalho As String, ByVal a As PictureBox, ByVal Texto As String) As Object
        If Me.TimerAjuda.Enabled = True Then
            ckAjuda.Focus()
            MsgBox(cabecalho & " : " + vbCrLf + vbCrLf & "-" & Texto, MsgBoxStyle.Information, "Ajuda")
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Instead of a message box, builds a help box inside the form showing image numFigura from i,
    ''' which must be a valid index into i.Images. It returns True at once; the box stays until the
    ''' OK button is clicked or loses focus.
    ''' </summary>
    Protected Function Help(ByVal Texto As String, ByVal i As ImageList, ByVal numFigura As Integer) As Object
        If Me.TimerAjuda.Enabled = True Then

            Dim L1 As New Label
            Dim P1 As New PictureBox
            Dim Nova_Caixa As New Panel
            Dim LinhaB As New Panel
            Dim TXT As New TextBox
            Dim Botao1 As New Button
            Dim Botao2 As New Button
            Dim Corpo As Integer
            Dim Titulo As Integer
            Dim TamanhoTexto As Integer
            Dim Altura As Integer

            ' Botao2 goes on the form itself, not inside the panel. At (34,74) with size 177x132,
            ' it sticks out one pixel on each side of the panel at (35,75) with size 175x130,
            ' which gives the box a white frame.
            Me.Controls.Add(Nova_Caixa)
            Me.Controls.Add(Botao2)
            Titulo = 35
            Corpo = 75
            TamanhoTexto = 175
            Altura = 130
            With Botao2
                .BringToFront()
                .BackColor = Color.White
                .Location = New System.Drawing.Point(Titulo - 1, Corpo - 1)
                .Size = New System.Drawing.Size(TamanhoTexto + 2, Altura + 2)
                .Tag = "M" 'marcando para deletar bem depois......
            End With
            ' Nova_Caixa is brought to front after Botao2, so the panel ends up on top of its
            ' frame button.
            With Nova_Caixa
                .BringToFront()
                .BackColor = Color.White
                .Location = New System.Drawing.Point(Titulo, Corpo)
                .Size = New System.Drawing.Size(TamanhoTexto, Altura)
                .Controls.Add(P1)
                .Controls.Add(LinhaB)
                .Controls.Add(TXT)
                .Controls.Add(L1)
                .Controls.Add(Botao1)
                ' The tag is the only mark BotaoOK_Click looks for; the children added above go
                ' away with the panel when it is disposed.
                .Tag = "M"
            End With
            With LinhaB
                .Dock = DockStyle.Top
                .BackColor = SystemColors.ActiveCaption
                .Size = New System.Drawing.Size(150, 20)
                .Location = New System.Drawing.Point(0, 0)
            End With

            With L1
                .BringToFront()
                .BackColor = SystemColors.ActiveCaption
                .Location = New System.Drawing.Point(3, 2)
                .Size = New System.Drawing.Size(50, 17)
                .ForeColor = Color.White
                .Font = New Font("Tahoma", 10, FontStyle.Bold)
                .Text = "Ajuda"
            End With

            With Botao1
                .BringToFront()
                .BackColor = Color.LightSkyBlue
                ' x 153 plus width 22 puts the OK button flush with the panel's right edge at 175.
                .Location = New System.Drawing.Point(153, 0)
                .Size = New System.Drawing.Size(22, 16)
                .ForeColor = Color.White
                .Text = "ok"

                AddHandler Botao1.Click, AddressOf BotaoOK_Click
                ' Focus loss runs the same removal as a click, so moving focus elsewhere also
                ' dismisses the box.
                AddHandler Botao1.LostFocus, AddressOf BotaoOK_LostFocus
            End With

            With P1
                .Image = i.Images(numFigura)
                .Location = New System.Drawing.Point(73, 24)
                .Size = New System.Drawing.Size(30, 30)
                .SizeMode = PictureBoxSizeMode.StretchImage
            End With

            With TXT
                .Multiline = True
                .BorderStyle = BorderStyle.None
                .Dock = DockStyle.Bottom
                .Size = New System.Drawing.Size(150, 70)
                .Location = New System.Drawing.Point(0, 53)
                .Text = " " & Texto 'Ajusta com um espaço na esquerda
                .TextAlign = HorizontalAlignment.Center
            End With
            ' The OK button must hold focus for its LostFocus handler to fire later.
            Botao1.Focus()

            Return True
        Else
            Return False

        End If
    End Function
    'retirar no ok
    Private Sub BotaoOK_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Walks the form's top-level controls by index and disposes each Panel or Button whose Tag
        ' equals "M". This removes every box made by either builder at once, including boxes left
        ' from earlier calls, and also any other control of those types tagged "M".
        Dim I As Integer = 0
        ' The live count is read on each pass: disposing the panel moves focus off its OK button,
        ' and the LostFocus run of this routine may already have removed the other tagged control.
        While I < Me.Controls.Count
            If TypeOf Me.Controls(I) Is Panel Then
                If Me.Controls(I).Tag = "M" Then
                    Me.Controls(I).Dispose()
                    ' Disposing takes the control out of Me.Controls and shifts the next one into
                    ' index I. Stepping back keeps that control from being skipped.
                    I = I - 1
                End If
            ElseIf TypeOf Me.Controls(I) Is Button Then
                If Me.Controls(I).Tag = "M" Then
                    Me.Controls(I).Dispose()
                    I = I - 1

                End If
            End If
            I = I + 1
        End While
    End Sub

    ''' <summary>
    ''' Forwards to the click routine; running it again after a sweep is harmless because no tagged
    ''' controls remain.
    ''' </summary>
    Private Sub BotaoOK_LostFocus(ByVal sender As Object, ByVal e As EventArgs)
        BotaoOK_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Builds a date/time box with the same geometry, frame button and "M" tags as the ImageList
    ''' Help overload, so the same OK routine removes it. The local P1 declared below hides the
    ''' form's P1 named in the Handles clause.
    ''' </summary>
    Private Sub P1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P1.Click
        Dim Nova_Caixa As New Panel
        Dim Botao1 As New Button
        Dim Botao2 As New Button
        Dim LinhaB As New Panel
        ' With As New, P1 and P2 each get their own PictureBox.
        Dim P1, P2 As New PictureBox
        Dim L1 As New Label
        Dim L2 As New Label
        Dim Corpo As Integer
        Dim Titulo As Integer
        Dim TamanhoTexto As Integer
        Dim Altura As Integer


        Me.Controls.Add(Nova_Caixa)
        Me.Controls.Add(Botao2)
        Titulo = 35
        Corpo = 75
        TamanhoTexto = 175
        Altura = 130
        With Botao2
            .BringToFront()
            .BackColor = Color.White
            .Location = New System.Drawing.Point(Titulo - 1, Corpo - 1)
            .Size = New System.Drawing.Size(TamanhoTexto + 2, Altura + 2)
            .Tag = "M" 'marcando para deletar bem depois......
        End With

        With Nova_Caixa
            .BringToFront()
            .BackColor = Color.White
            .Location = New System.Drawing.Point(Titulo, Corpo)
            .Size = New System.Drawing.Size(TamanhoTexto, Altura)
            .Controls.Add(P1)
            .Controls.Add(P2)
            .Controls.Add(L1)
            .Controls.Add(LinhaB)
            .Controls.Add(L2)
            .Controls.Add(Botao1)
            .Tag = "M"
        End With

        With LinhaB
            .Dock = DockStyle.Top
            .BackColor = SystemColors.ActiveCaption
            .Size = New System.Drawing.Size(150, 20)
            .Location = New System.Drawing.Point(0, 0)
        End With

        ' Unlike the Help overload, this routine does not focus the OK button, so the box closes
        ' on focus loss only after the button has gained focus.
        With Botao1
            .BringToFront()
            .BackColor = Color.LightSkyBlue
            .Location = New System.Drawing.Point(153, 0)
            .Size = New System.Drawing.Size(22, 16)
            .ForeColor = Color.White
            .Text = "ok"

            AddHandler Botao1.Click, AddressOf BotaoOK_Click
            AddHandler Botao1.LostFocus, AddressOf BotaoOK_LostFocus
        End With

        With P1
            .BringToFront()
            ' Image1 must hold at least two images, because indices 0 and 1 are read.
            .Image = Image1.Images(0)
            .Location = New System.Drawing.Point(25, 50)
            .Size = New System.Drawing.Size(23, 23)
            .SizeMode = PictureBoxSizeMode.StretchImage
        End With

        With P2
            .BringToFront()
            .Image = Image1.Images(1)
            .Location = New System.Drawing.Point(25, 80)
            .Size = New System.Drawing.Size(23, 23)
            .SizeMode = PictureBoxSizeMode.StretchImage
        End With

        With L1
            .BringToFront()
            .Font = New Font("Tahoma", 13, FontStyle.Bold)
            .Location = New System.Drawing.Point(70, 55)
            .Size = New System.Drawing.Size(80, 50)
            ' The date is turned into text with the current culture's format when the box is
            ' built; the label does not update afterwards.
            .Text = Date.Now
        End With

        With L2
            .BringToFront()
            .BackColor = SystemColors.ActiveCaption
            .Location = New System.Drawing.Point(3, 2)
            .Size = New System.Drawing.Size(100, 17)
            .ForeColor = Color.White
            .Font = New Font("Tahoma", 10, FontStyle.Bold)
            .Text = "Data / Hora"
        End With


    End Sub
End Class
