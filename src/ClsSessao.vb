''' <summary>
''' Sessão do programa (o objeto global _s): data do servidor, controle da estação junto ao
''' gerenciador e o log de ocorrências.
''' </summary>
Public Class ClsSessao

#Region "Propriedades"
    ' IP desta estação, gravado nos logs
    Public Property IP As String = ""
    ' Empresa (prestador) em uso; 0 na retaguarda
    Public Property idEmpresa As Long = 0
    ' Grava as ocorrências na tabela ocorrencia
    Public Property UsaLogRemoto As Boolean = True
    ' Grava login e IP junto das ocorrências
    Public Property UsaRastreamentoLog As Boolean = True
    ' Data do banco de dados; ano 1 enquanto não carregada (Controle_Manager carrega)
    Public Property DataServidor As Date
#End Region

#Region "Gerenciador"

    ''' <summary>
    ''' Chamado a cada minuto pelo painel do supervisor: recarrega DataServidor e grava a
    ''' atividade desta estação (tabela workstation) no banco do gerenciador (setup_host
    ''' 'manager2', ClsEmpresa.LoadManager), ou no banco do programa quando não há gerenciador.
    ''' vsAtividade: todos os chamadores passam ""; só a presença (login, IP, data e hora) é gravada.
    ''' </summary>
    Public Sub Controle_Manager(ByVal vsAtividade As String)
        Dim ds As DataSet = _PG.DsQuery("select current_date")
        If ds.Tables(0).Rows.Count > 0 Then DataServidor = CDate(ds.Tables(0).Rows(0)(0))

        If _w Is Nothing OrElse _w.idWorkstation = 0 Then Exit Sub

        ' o gerenciador (setup_host 'manager2'); sem ele, ou fora do ar, o banco do programa
        Dim oManager As ClsBancoNPG = Nothing
        If _e IsNot Nothing Then
            _e.LoadManager()
            If _e.DatabaseHost <> "" Then
                oManager = New ClsBancoNPG("Host=" & _e.DatabaseHost & ";Port=" & _e.DatabasePort & ";Database=" & _e.DatabaseName & ";Username=" & _e.DatabaseUser & ";Password=" & _e.DatabasePW & ";")
                If Not oManager.Conectar(False) Then oManager = Nothing
            End If
        End If
        If oManager Is Nothing Then
            oManager = New ClsBancoNPG(StrConection_NPG_Solsalia)
            If Not oManager.Conectar(False) Then Exit Sub
        End If
        oManager.Execute("update workstation set login=@p1, ip=@p2, dt_alteracao=current_date, hr_alteracao=substring(cast(current_timestamp as text) from 12 for 5) where id_workstation=@p3",
                         False, If(_u IsNot Nothing, _u.Login, ""), IP, _w.idWorkstation)
        oManager.Desconectar()
    End Sub

#End Region

#Region "Portal"

    ''' <summary>
    ''' O parâmetro u= dos endereços do portal: login e senha ("login:senha", UTF-8) em Base64.
    ''' É só a codificação pedida pelo protocolo do portal, não uma criptografia.
    ''' </summary>
    Public Function CriptaLogin(ByVal vsLogin As String, ByVal vsSenha As String) As String
        Return Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(vsLogin & ":" & vsSenha))
    End Function

#End Region

#Region "Ocorrências"

    ''' <summary>
    ''' Registra uma ocorrência ("alerta" ou "erro") no log de avisos do programa.
    ''' Os quatro Boolean, conforme os chamadores os passam:
    '''   vbLogLocal    - grava a linha no log local em texto (quando _e.UsaLogLocalTXT); as
    '''                   rotinas em lote de frmMain passam False para não encher o arquivo.
    '''   vbLogRemoto   - grava na tabela ocorrencia (quando UsaLogRemoto); todos passam True
    '''                   ("só a falha do auxiliar chega a este aviso", frmMain.Imagens.vb).
    '''   vbRastreamento - grava também login e IP (quando UsaRastreamentoLog); as
    '''                   rotinas em lote passam False.
    '''   vbExibeMensagem - mostra a mensagem ao usuário; todos passam False, pois quem chama já
    '''                   mostra a sua própria mensagem.
    ''' Nunca interrompe quem chama: uma falha do log só vai para o console.
    ''' </summary>
    Public Sub Ocorrencias(ByVal vsTipo As String, ByVal vsCodigo As String, ByVal vsOrigem As String, ByVal vsRotina As String,
                           ByVal vsMensagem As String, ByVal vbLogLocal As Boolean, ByVal vbLogRemoto As Boolean,
                           ByVal vbRastreamento As Boolean, ByVal vbExibeMensagem As Boolean, ByVal IdPessoa As Long,
                           ByVal vsComplemento As String)
        Try
            Dim vbRastreia As Boolean = vbRastreamento And UsaRastreamentoLog
            Dim vsLogin As String = If(vbRastreia And _u IsNot Nothing, _u.Login, "")
            Dim vsIP As String = If(vbRastreia, IP, "")

            If vbLogLocal And _e IsNot Nothing AndAlso _e.UsaLogLocalTXT Then
                Dim oUtil As ClsUtil = If(_util, New ClsUtil)
                oUtil.Log_Gravar2(vsTipo & ";" & vsCodigo & ";" & vsOrigem & ";" & vsRotina & ";" & vsMensagem & ";" & vsComplemento &
                                  If(vbRastreia, ";" & vsLogin & ";" & vsIP, ""), CStr(IdPessoa), CStr(idEmpresa))
            End If

            If vbLogRemoto And UsaLogRemoto Then
                ' conexão própria: o registro não depende da transação de quem chama
                Dim oPG As New ClsBancoNPG(StrConection_NPG_Solsalia)
                If oPG.Conectar(False) Then
                    oPG.Execute("insert into ocorrencia (tipo, codigo, origem, rotina, mensagem, id_pessoa, id_empresa, extra, login, ip, dt_alteracao, hr_alteracao) " &
                                "values (@p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, current_date, substring(cast(current_timestamp as text) from 12 for 8))",
                                False, vsTipo, vsCodigo, vsOrigem, vsRotina, vsMensagem, IdPessoa, idEmpresa, vsComplemento, vsLogin, vsIP)
                    oPG.Desconectar()
                End If
            End If
        Catch ex As Exception
            Console.WriteLine("Erro ao gravar ocorrência: " & ex.Message)
        End Try

        If vbExibeMensagem Then
            MsgBox(vsMensagem, If(vsTipo = "erro", MsgBoxStyle.Critical, MsgBoxStyle.Information), Application.ProductName & " - " & vsTipo)
        End If
    End Sub

#End Region

End Class
