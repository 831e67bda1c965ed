''' <summary>
''' Holds the database file name as a relative path with a leading backslash.
''' </summary>
Module mBancoDados
    Public DatabaseName As String = "\DBRecordatorio.sdf"
End Module
