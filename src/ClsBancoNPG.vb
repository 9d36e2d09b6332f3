Imports Npgsql
Imports System.Text.RegularExpressions

''' <summary>
''' Acesso ao PostgreSQL (o objeto global _PG).
''' A conexão principal (Conectar/Desconectar) recebe os Execute, as transações (begin/commit
''' enviados por Execute) e as leituras do estado da sessão (lastval/currval). Cada DrQuery abre
''' o seu leitor numa conexão própria, que se fecha com o leitor: assim um leitor pode continuar
''' aberto enquanto se executam outros comandos, como as rotinas do programa fazem; ele se
''' fecha quando o mesmo ponto do código pede outro, ou no Desconectar depois que o método que
''' o pediu terminou.
''' Os valores de SQL novo vão como parâmetros @p1, @p2, ... na ordem dada.
''' </summary>
Public Class ClsBancoNPG

    ' o texto da conexão; Opções › POOL de conexão troca o do _PG
    Public vsConexao As String
    Private cnPrincipal As NpgsqlConnection
    Private drPrincipal As NpgsqlDataReader
    ' leitores abertos em conexões próprias, com o método e o ponto do código que os pediu
    Private lstLeitores As New List(Of Tuple(Of NpgsqlDataReader, Reflection.MethodBase, Integer))
    Private vbFalhaTransacao As Boolean = False

    Public Property RetornoExecute As Boolean = False
    Public Property UltimoErro As String = ""

    Public Sub New(ByVal StrConexao As String, Optional ByVal vsUsuario As String = "", Optional ByVal vsSenha As String = "")
        vsConexao = StrConexao
        If vsUsuario <> "" Then vsConexao &= ";Username=" & vsUsuario
        If vsSenha <> "" Then vsConexao &= ";Password=" & vsSenha
    End Sub

#Region "Conexão"

    Public Function Conectar(Optional ByVal vbMostraErro As Boolean = True) As Boolean
        Try
            If cnPrincipal Is Nothing OrElse cnPrincipal.State <> ConnectionState.Open Then
                cnPrincipal = New NpgsqlConnection(vsConexao)
                cnPrincipal.Open()
            End If
            Return True
        Catch ex As Exception
            TrataErro(ex, vbMostraErro)
            Return False
        End Try
    End Function

    Public Sub Desconectar()
        FechaLeitorPrincipal()
        If cnPrincipal IsNot Nothing Then cnPrincipal.Close()
        cnPrincipal = Nothing
        ' os leitores dos métodos que já terminaram não serão mais lidos
        Dim lstAtivos As New HashSet(Of Reflection.MethodBase)(New StackTrace().GetFrames().Select(Function(f) f.GetMethod()))
        LiberaLeitores(Function(l) Not lstAtivos.Contains(l.Item2))
    End Sub

    Private Sub FechaLeitorPrincipal()
        If drPrincipal IsNot Nothing AndAlso Not drPrincipal.IsClosed Then drPrincipal.Close()
        drPrincipal = Nothing
    End Sub

    ''' <summary>
    ''' Fecha os leitores (devolvendo as suas conexões) já fechados ou que atendem a condição.
    ''' </summary>
    Private Sub LiberaLeitores(ByVal fnFechar As Func(Of Tuple(Of NpgsqlDataReader, Reflection.MethodBase, Integer), Boolean))
        For i As Integer = lstLeitores.Count - 1 To 0 Step -1
            If lstLeitores(i).Item1.IsClosed OrElse fnFechar(lstLeitores(i)) Then
                lstLeitores(i).Item1.Close()
                lstLeitores.RemoveAt(i)
            End If
        Next
    End Sub

    Private Sub TrataErro(ByVal ex As Exception, ByVal vbMostraErro As Boolean)
        UltimoErro = ex.Message
        Console.WriteLine("Erro banco: " & ex.Message)
        If vbMostraErro Then MsgBox("Erro no acesso ao banco de dados: " & ex.Message, MsgBoxStyle.Exclamation)
    End Sub

    Private Sub AdicionaParametros(ByVal cmd As NpgsqlCommand, ByVal parametros() As Object)
        If parametros Is Nothing Then Exit Sub
        For i As Integer = 0 To parametros.Length - 1
            cmd.Parameters.AddWithValue("p" & (i + 1), If(parametros(i), DBNull.Value))
        Next
    End Sub

#End Region

#Region "Consultas"

    Public Function DrQuery(ByVal StrSQL As String, ByVal vbMostraErro As Boolean, ByVal ParamArray parametros() As Object) As NpgsqlDataReader
        Try
            If Regex.IsMatch(StrSQL, "\b(lastval|currval)\s*\(", RegexOptions.IgnoreCase) Then
                ' o estado da sessão só existe na conexão principal
                If Not Conectar(vbMostraErro) Then Return LeitorVazio()
                FechaLeitorPrincipal()
                Dim cmdSessao As New NpgsqlCommand(StrSQL, cnPrincipal)
                AdicionaParametros(cmdSessao, parametros)
                drPrincipal = cmdSessao.ExecuteReader()
                Return drPrincipal
            End If

            ' um novo leitor pedido do mesmo ponto do código (a mesma variável, num laço)
            ' substitui o anterior
            Dim sfChamador As New StackFrame(1)
            LiberaLeitores(Function(l) l.Item2 Is sfChamador.GetMethod() And l.Item3 = sfChamador.GetNativeOffset())
            Dim cn As New NpgsqlConnection(vsConexao)
            cn.Open()
            Dim cmd As New NpgsqlCommand(StrSQL, cn)
            AdicionaParametros(cmd, parametros)
            Dim dr As NpgsqlDataReader
            Try
                dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            Catch
                cn.Close()
                Throw
            End Try
            lstLeitores.Add(Tuple.Create(dr, sfChamador.GetMethod(), sfChamador.GetNativeOffset()))
            Return dr
        Catch ex As Exception
            TrataErro(ex, vbMostraErro)
            Return LeitorVazio()
        End Try
    End Function

    ''' <summary>
    ''' Um leitor sem linhas, para que quem chamou veja HasRows = False depois de um erro.
    ''' </summary>
    Private Function LeitorVazio() As NpgsqlDataReader
        Dim cn As New NpgsqlConnection(vsConexao)
        cn.Open()
        Dim dr As NpgsqlDataReader = New NpgsqlCommand("select null where false", cn).ExecuteReader(CommandBehavior.CloseConnection)
        lstLeitores.Add(Tuple.Create(dr, CType(Nothing, Reflection.MethodBase), 0))
        Return dr
    End Function

    ''' <summary>
    ''' A consulta inteira em memória, numa conexão própria (não precisa de Conectar).
    ''' </summary>
    Public Function DsQuery(ByVal StrSQL As String, ByVal ParamArray parametros() As Object) As DataSet
        Dim ds As New DataSet
        Try
            Using cn As New NpgsqlConnection(vsConexao)
                cn.Open()
                Dim cmd As New NpgsqlCommand(StrSQL, cn)
                AdicionaParametros(cmd, parametros)
                Dim da As New NpgsqlDataAdapter(cmd)
                da.Fill(ds)
            End Using
        Catch ex As Exception
            TrataErro(ex, False)
        End Try
        If ds.Tables.Count = 0 Then ds.Tables.Add()
        Return ds
    End Function

    ''' <summary>
    ''' Executa na conexão principal. Depois de uma falha dentro de begin ... commit, o commit
    ''' desfaz a transação e RetornoExecute fica False.
    ''' </summary>
    Public Function Execute(ByVal StrSQL As String, ByVal vbMostraErro As Boolean, ByVal ParamArray parametros() As Object) As Boolean
        Dim vsComando As String = LCase(Trim(StrSQL))
        If vsComando = "begin" Then vbFalhaTransacao = False
        Try
            If Not Conectar(vbMostraErro) Then
                RetornoExecute = False
                Return False
            End If
            FechaLeitorPrincipal()
            Dim cmd As New NpgsqlCommand(StrSQL, cnPrincipal)
            AdicionaParametros(cmd, parametros)
            cmd.ExecuteNonQuery()
            RetornoExecute = Not (vsComando = "commit" And vbFalhaTransacao)
        Catch ex As Exception
            If cnPrincipal IsNot Nothing AndAlso cnPrincipal.State = ConnectionState.Open Then
                vbFalhaTransacao = True
            End If
            RetornoExecute = False
            TrataErro(ex, vbMostraErro)
        End Try
        Return RetornoExecute
    End Function

#End Region

#Region "Arquivos (GED)"

    ''' <summary>
    ''' Guarda um documento na tabela upload. IdTipoUpload numérico vai em id_tipo_upload; uma
    ''' letra (P/D, atendimento) vai em tipo. Sem bytes, lê o arquivo StrArquivo.
    ''' </summary>
    Public Function InsereArquivoBinario(ByVal IdPrestador As Integer, ByVal IdTipoUpload As String, ByVal IdTabelaVinculada As Object,
                                         ByVal StrArquivo As String, ByVal vnModo As Integer, ByVal Arquivo As Byte(),
                                         ByVal vsLogin As Object, ByVal vsIP As Object, ByVal dtAlteracao As Object, ByVal vsHora As Object,
                                         ByVal vsSituacao As String, ByVal IdOrigem As Object) As Boolean
        Try
            If Arquivo Is Nothing Then
                If StrArquivo = "" OrElse Not IO.File.Exists(StrArquivo) Then
                    UltimoErro = "Arquivo não encontrado: " & StrArquivo
                    Return False
                End If
                Arquivo = IO.File.ReadAllBytes(StrArquivo)
            End If
            Dim vbNumerico As Boolean = IsNumeric(IdTipoUpload)
            Using cn As New NpgsqlConnection(vsConexao)
                cn.Open()
                Dim cmd As New NpgsqlCommand("insert into upload (id_prestador, id_tipo_upload, id_tabela_vinculada, identificador, tipo, arquivo, modo, imagem, login, ip, dt_alteracao, hr_alteracao, situacao, id_origem) " &
                                             "values (@p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13, @p14)", cn)
                AdicionaParametros(cmd, {IdPrestador, If(vbNumerico, CInt(IdTipoUpload), 0), CInt(Val(IdTabelaVinculada)), CStr(IdTabelaVinculada),
                                         If(vbNumerico, "", IdTipoUpload), IO.Path.GetFileName(StrArquivo), vnModo, Arquivo,
                                         CStr(vsLogin), CStr(vsIP), CDate(dtAlteracao), CStr(vsHora), vsSituacao, CStr(IdOrigem)})
                cmd.ExecuteNonQuery()
            End Using
            Return True
        Catch ex As Exception
            UltimoErro = ex.Message
            Return False
        End Try
    End Function

#End Region

End Class
