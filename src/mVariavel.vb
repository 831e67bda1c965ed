''' <summary>
''' Holds nEscola, a single module-wide string that starts out empty.
''' </summary>
Module mVariavel
    Public nEscola As String = ""
End Module
