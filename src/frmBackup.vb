Public Class frmBackup
    Inherits SistemaRecordatorio.frmModeloForm

    ''' <summary>
    ''' The backup folder, with a trailing separator.
    ''' </summary>
    Private Function PastaBackup() As String
        Return cBancoDados.DiretorioAplicacao & mBackup.PastaBackup
    End Function

    ''' <summary>
    ''' Copies the database into the backup folder under a name stamped to the millisecond, waiting
    ''' for the next one if that name exists, so no backup overwrites another and the names sort by
    ''' time. silencioso (fazBackup, while closing a collection) shows nothing.
    ''' </summary>
    Public Sub Backup(ByVal silencioso As Boolean)
        IO.Directory.CreateDirectory(PastaBackup())
        Dim destino As String
        Do
            destino = PastaBackup() & "DBRecordatorio_" & Format(Now, "yyyyMMdd_HHmmss_fff") & ".sdf"
        Loop While IO.File.Exists(destino)
        IO.File.Copy(cBancoDados.DiretorioAplicacao & mBackup.mcaminho, destino)
        If Not silencioso Then
            Main.Msg.msgInformation("Backup feito em " & destino)
        End If
    End Sub

    ''' <summary>
    ''' Lists the backups in the folder, newest first.
    ''' </summary>
    Public Sub Atualizar()
        lstBackup.Items.Clear()
        If Not IO.Directory.Exists(PastaBackup()) Then Exit Sub
        Dim arquivos As String() = IO.Directory.GetFiles(PastaBackup(), "*.sdf")
        Array.Sort(arquivos)
        Array.Reverse(arquivos)
        For Each arquivo As String In arquivos
            lstBackup.Items.Add(IO.Path.GetFileName(arquivo))
        Next
    End Sub

    Private Sub frmBackup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Atualizar()
    End Sub

    Private Sub btnFazerBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFazerBackup.Click
        Try
            Backup(False)
            Atualizar()
        Catch ex As Exception
            Main.Msg.msgErro("Erro: Backup!")
        End Try
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub
End Class
