Imports System.IO
Imports System.Data.SqlClient
Imports System.Reflection


''' <summary>
''' Exports query results as XML files into a CARGA folder beside the executable, encrypts them into
''' "_#.XML" copies, decrypts them back and deletes either form. fArquivos and fSQL are parallel
''' lists that pair a file name with the query that fills it.
''' </summary>
Public Class cTransferencia
    Private fArquivos As New ArrayList
    Private Shared NoCnn As SqlConnection
    Private fSQL As New ArrayList
    Public Sub New()
        fArquivos = New ArrayList
        fSQL = New ArrayList
    End Sub
    ''' <summary>
    ''' The index is used only for reading; the setter ignores it and appends.
    ''' </summary>
    Default Public Property pArquivos(ByVal i As Integer) As String
        Get
            Return fArquivos(i)
        End Get
        Set(ByVal value As String)
            fArquivos.Add(value)
        End Set
    End Property
    Public Property pSQL(ByVal i As Integer) As String
        Get
            Return fSQL(i)

        End Get
        Set(ByVal value As String)
            fSQL.Add(value)
        End Set
    End Property
    Public Sub Envio()
        'carrega arquivos XML
        Dim DS As New DataSet
        For i = 0 To fArquivos.Count - 1
            ' The i-th query feeds the i-th file name, so both lists must be the same length.
            DS = ExecutaSQLRetornaDSstr(fSQL(i))
            'cria XML no diretorio CARGA
            DS.WriteXml(Path.GetDirectoryName([Assembly].GetExecutingAssembly().GetModules()(0).FullyQualifiedName) & "\CARGA\" + fArquivos(i))
            DS.Clear()
        Next

    End Sub
    Public Sub Recebe()
        Dim DS As New DataSet
        For i = 0 To fArquivos.Count - 1
            DS.WriteXml(Path.GetDirectoryName([Assembly].GetExecutingAssembly().GetModules()(0).FullyQualifiedName) & "\DESCARGA\" + fArquivos(i))
            DS.Clear()
        Next

    End Sub
    ''' <summary>
    ''' The adapter opens and closes its own connection from cBancoDados.ConnectionString; a
    ''' SqlException is rethrown to the caller.
    ''' </summary>
    Public Shared Function ExecutaSQLRetornaDSstr(ByVal strSQL As String) As DataSet

        Try
            Dim NoDs As New DataSet
            Dim NoDa As SqlDataAdapter
            NoDa = New SqlDataAdapter(strSQL, cBancoDados.ConnectionString)
            NoDa.Fill(NoDs)
            NoDa.Dispose()
            Return NoDs
        Catch TE As SqlException
            Throw TE

        End Try

    End Function
    ''' <summary>
    ''' Both setters append regardless of i, so a name and its query stay aligned only when they are
    ''' always added together through this method.
    ''' </summary>
    Public Sub Add_Campo(ByVal pCampo As String, ByVal pCampoSQL As String)
        Dim i As Integer
        i = fArquivos.Count + 1
        pArquivos(i) = pCampo
        Me.pSQL(i) = pCampoSQL
    End Sub
    ''' <summary>
    ''' Runs the command on the shared NoCnn. If a SqlException occurs it is swallowed, and the
    ''' parameters are not cleared and the command is not disposed.
    ''' </summary>
    Private Shared Sub ExecutaUpdateSQLsemErro(ByRef oCmd As SqlCommand, ByVal PblnAcusaErro As Boolean, ByVal PstrMensagemDeDuplicidade As String)
        Try
            oCmd.Connection = NoCnn
            oCmd.ExecuteNonQuery()

            oCmd.Parameters.Clear()
            oCmd.Dispose()
        Catch e As SqlException
        End Try
    End Sub
    Public Sub Descriptografa()
        For i = 0 To fArquivos.Count - 1
            ' Mid(name, 1, length - 4) drops the last four characters, so dados.xml reads from
            ' dados_#.XML and writes dados.xml.
            descriptografaArquivo(appPathCompleto & Mid(fArquivos(i), 1, fArquivos(i).ToString.Length - 4) & "_#.XML", appPathCompleto & fArquivos(i))
        Next
    End Sub
    Public Sub descriptografaArquivo(ByVal entrada As String, ByVal saida As String)
        Dim oCripto As New cCriptografia
        ' The key comes from the ChaveCriptografia setting, so encryption and decryption must
        ' share that setting.
        oCripto.criaChave(My.Settings.ChaveCriptografia)
        oCripto.Decifrar(entrada, saida)
    End Sub
    Public Sub Criptografia()
        Dim oCripto As New cCriptografia
        Dim saida As String = Path.GetDirectoryName([Assembly].GetExecutingAssembly().GetModules()(0).FullyQualifiedName) & "\CARGA\"
        oCripto.criaChave(My.Settings.ChaveCriptografia)
        For i = 0 To fArquivos.Count - 1
            ' Each plain file in CARGA is encrypted to its "_#.XML" counterpart in the same
            ' folder.
            oCripto.Cifrar(saida & fArquivos(i), saida & Mid(fArquivos(i), 1, fArquivos(i).ToString.Length - 4) & "_#.XML")
        Next


    End Sub
    ''' <summary>
    ''' Deletes in the executable's lugar subfolder: plain names when complemento is False, "_#.XML"
    ''' names when it is True. Missing files are skipped.
    ''' </summary>
    Public Sub DeletaXML(ByVal lugar As String, ByVal complemento As Boolean)
        Dim saida As String = Path.GetDirectoryName([Assembly].GetExecutingAssembly().GetModules()(0).FullyQualifiedName) & "\" & lugar & "\"
        For i = 0 To fArquivos.Count - 1
            If complemento = False Then
                If File.Exists(saida & fArquivos(i)) Then
                    File.Delete(saida & fArquivos(i))
                End If
            Else
                If File.Exists(saida & Mid(fArquivos(i), 1, fArquivos(i).ToString.Length - 4) & "_#.XML") Then
                    File.Delete(saida & Mid(fArquivos(i), 1, fArquivos(i).ToString.Length - 4) & "_#.XML")
                End If

            End If

        Next
    End Sub


End Class
