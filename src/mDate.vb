Module mDate

    ''' <summary>
    ''' Builds day/month/year text with a four-digit year, e.g. 5 March 2024 gives "05/03/2024".
    ''' Input that is not a date gives an empty string.
    ''' </summary>
    Public Function ddmmyyyy(ByVal data)
        Dim i
        Dim x
        Try

            ddmmyyyy = ""
            If IsDate(data) Then


                x = DatePart("yyyy", data)
                ddmmyyyy = x
                x = DatePart("m", data)

                ' Runs once for a one-digit value and not at all for two digits, because the upper
                ' bound drops below 1.
                For i = 1 To 2 - Len(CStr(x))
                    x = "0" & x
                Next
                ' Each part is put in front, so the year goes in first and the day last.
                ddmmyyyy = x & "/" & ddmmyyyy
                x = DatePart("d", data)

                For i = 1 To 2 - Len(CStr(x))
                    x = "0" & x
                Next
                ddmmyyyy = x & "/" & ddmmyyyy


            End If

        Catch ex As Exception
            'trata erro
            Call Main.Msg.msgErro("Erro: Ao abrir o Form!")

            ' On any exception the result is an empty string, the same as for non-date input.
            ddmmyyyy = ""

        End Try

    End Function

    'Função: aaaammdd
    'Objetivo: recebe uma data e retorna a data com o ano, o mês e o dia (somados a 0 se forem menores que 10) separado por /
    'Declaração: aaaammdd(ByVal data)
    Public Function aaaammdd(ByVal data)

        Dim i
        Dim x

        ' Same padding in year-first order, e.g. 5 March 2024 gives "2024/03/05".
        aaaammdd = ""
        If IsDate(data) Then


            x = DatePart("yyyy", data)
            aaaammdd = x
            x = DatePart("m", data)

            For i = 1 To 2 - Len(CStr(x))
                x = "0" & x
            Next
            aaaammdd = aaaammdd & "/" & x
            x = DatePart("d", data)

            For i = 1 To 2 - Len(CStr(x))
                x = "0" & x
            Next
            aaaammdd = aaaammdd & "/" & x


        End If

    End Function

    'Função: aaaa
    'Objetivo: : recebe uma data e retorna somente o ano
    'Declaração: aaaa(ByVal data)
    Public Function aaaa(ByVal data)

        aaaa = ""
        ' The year is returned without padding. Non-date input gives an empty string.
        If IsDate(data) Then aaaa = DatePart("yyyy", data)

    End Function

    'Função: mm
    'Objetivo: : recebe uma data e retorna somente o mês
    'Declaração: mm(ByVal data)
    Public Function mm(ByVal data)

        Dim i
        mm = ""
        If IsDate(data) Then
            ' The padding loop turns the number into text, e.g. 3 becomes "03".
            mm = DatePart("m", data)

            For i = 1 To 2 - Len(CStr(mm))
                mm = "0" & mm
            Next

        End If

    End Function

    'Função: dd
    'Objetivo: : recebe uma data e retorna somente o dia
    'Declaração: dd(ByVal data)
    Public Function dd(ByVal data)

        Dim i
        dd = ""
        If IsDate(data) Then
            dd = DatePart("d", data)

            For i = 1 To 2 - Len(CStr(dd))
                dd = "0" & dd
            Next

        End If

    End Function
    'Função: ddmmaaaa
    'Objetivo: recebe uma data e retorna o dia, o mês e o ano com dois dígitos (separados por /)
    'Declaração: ddmmaaaa(ByVal data)
    Public Function ddmmaaaa(ByVal data)

        Dim i
        Dim x

        ddmmaaaa = ""
        If IsDate(data) Then

            x = DatePart("yyyy", data)
            ' Keeps the third and fourth characters of the year, so 2024 gives "24".
            ddmmaaaa = Mid(x, 3, 2)
            x = DatePart("m", data)

            For i = 1 To 2 - Len(CStr(x))
                x = "0" & x
            Next
            ddmmaaaa = x & "/" & ddmmaaaa
            x = DatePart("d", data)

            For i = 1 To 2 - Len(CStr(x))
                x = "0" & x
            Next
            ddmmaaaa = x & "/" & ddmmaaaa


        End If

    End Function

End Module


Module mMensagem
    'Aplicação
    Public Const constNomeAplicacao As String = "ERICA"

    'Descrição:
    'Salvar, editar, cancelar
    Public Const cMSG_01 = "Salvo com Sucesso!"
    Public Const cMSG_02 = "Cancelado!"
    Public Const cMSG_03 = "Excluído com Sucesso!"
    Public Const cMSG_04 = "Alterado com Sucesso!"
    Public Const cMSG_05 = "Deseja Realmente deletar este registro?"
    Public Const cMSG_06 = "Erro: Operação não realizada"
    Public Const cMSG_07 = "Não existe registro para esse filtro!"
    Public Const cMSG_08 = "Não existe registro!"

End Module
