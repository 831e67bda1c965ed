''' <summary>
''' Shared relative paths, each with a leading backslash, for the database file, its log, an old
''' copy and the backup folder; restauracao starts False.
''' </summary>
Module mBackup
    Public restauracao As Boolean = False
    Public mcaminho As String = "\DBRecordatorio.sdf" ' nome da base original
    Public mcaminhoLog As String = "\Backup\DBRecordatorio_log.LDF"
    Public Databases As String = "\DBRecordatorio.sdf"
    Public DatabaseOld As String = "\Backup\DBRecordatorio.old"
    Public PastaBackup As String = "\backup\"
    Public Sub Backup()

    End Sub
End Module
