''' <summary>
''' Holds the application name constant, the Executa flag (starting False) and cancelado.
''' </summary>
Module mAplicacao
    Public Const constAplicacao As String = "SistemaRecordatorio"
    Public Executa As Boolean = False
    Public cancelado As String

End Module
