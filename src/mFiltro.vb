''' <summary>
''' State the forms hand to each other: the current pupil and food, the filters of the registers
''' and the day chosen in a calendar.
''' </summary>
Module mFiltro
    Public NumeroAlunoAtual As String = ""
    Public NomeAlimento As String = ""
    ''' <summary>
    ''' The collection's date, stored in T_ALIMENTACAO.DATA.
    ''' </summary>
    Public dataColeta As Date = Today
    Public codAlimentacao As String = ""
    Public NumeroAlimentoAtual As String = ""
    Public NumeroAlimentoUnidade As String = ""
    Public NumeroAlimentoPreparacao As String = ""
    Public NumeroAlimentoLocal As String = ""
    Public NumeroQuantidadeAtual As String = ""
    Public Numerohora As String = ""
    Public NumeroAlimentoOcasiao As String = ""
    Public NumeroAlimentoAdicao As String = ""
    Public NumeroAlimentoAdicao2 As String = ""
    Public NumeroAlimentoAdicao3 As String = ""
    Public NumeroAlimentoAdicao4 As String = ""
    Public NumeroAlimentoAdicao5 As String = ""
    Public codUF As String = ""
    Public codMunicipio As String = ""
    Public codBairro As String = ""
    Public INICIO_ESCOLA As String = ""
    Public nSQLbutao As String = ""
    Public AgendaAno As String = ""
    Public AgendaMes As String = ""
    Public AgendaDia As String = ""
End Module
