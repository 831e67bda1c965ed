''' <summary>
''' Runs the main window's backup twice through Main.main and checks that each backup is a
''' byte-for-byte copy of the database, that the second doesn't overwrite the first, and that the
''' newer is listed first.
''' </summary>
Public Class BackupTests

    Public Sub New()
        Roteiro.BancoNovo()
    End Sub

    ''' <summary>
    ''' From the main window's btnBackup, two backups in a row, each a copy of the database,
    ''' the second beside the first and listed above it.
    ''' </summary>
    <Fact>
    Public Sub Backup_copia_o_banco_sem_sobrescrever_e_lista_o_mais_novo_primeiro()
        Dim pasta As String = IO.Path.Combine(cBancoDados.DiretorioAplicacao, "backup")
        Dim banco As String = IO.Path.Combine(cBancoDados.DiretorioAplicacao, "DBRecordatorio.sdf")
        Dim primeiro As String() = Nothing
        Dim ambos As String() = Nothing
        Dim roteiro As New Roteiro
        ' The steps follow the forms in order: main window, backup window for two backups and
        ' exit, then main window to close.
        roteiro.Passo(Sub(f) CType(f, frmPrincipal).btnBackup.PerformClick()) _
            .Passo(Sub(f) CType(f, frmBackup).btnFazerBackup.PerformClick()) _
            .Passo(Sub(f) primeiro = CType(f, frmBackup).lstBackup.Items.Cast(Of String)().ToArray()) _
            .Passo(Sub(f) CType(f, frmBackup).btnFazerBackup.PerformClick()) _
            .Passo(Sub(f)
                       ambos = CType(f, frmBackup).lstBackup.Items.Cast(Of String)().ToArray()
                       CType(f, frmBackup).btnSair.PerformClick()
                   End Sub) _
            .Passo(Sub(f) CType(f, frmPrincipal).btnSair.PerformClick()) _
            .Executar(AddressOf Main.main)

        Assert.Equal(1, primeiro.Length)
        Assert.Equal(2, ambos.Length)
        ' The first backup moves to second place, so the list puts the newer file on top.
        Assert.Equal(primeiro(0), ambos(1))
        Assert.Equal(2, roteiro.Mensagens.Count)
        ' Each backup shows one message naming its file, in the order made.
        Assert.Contains(ambos(1), roteiro.Mensagens(0))
        Assert.Contains(ambos(0), roteiro.Mensagens(1))
        Dim arquivos As String() = IO.Directory.GetFiles(pasta)
        ' Exactly two files means the second backup was written beside the first, not over it.
        Assert.Equal(2, arquivos.Length)
        For Each arquivo As String In arquivos
            Assert.Contains(IO.Path.GetFileName(arquivo), ambos)
            Assert.Equal(IO.File.ReadAllBytes(banco), IO.File.ReadAllBytes(arquivo))
        Next
    End Sub

End Class
