''' <summary>
''' Prestador conveniado (tabela prestador).
''' </summary>
Public Class ClsMedico

#Region "Propriedades"
    Public Property Id As Integer = 0
    Public Property Nome As String = ""
    Public Property Endereco As String = ""
    ' F física, J jurídica
    Public Property TipoPessoa As String = ""
    ' 1 hospital, 2 consultório médico, 3 laboratório/exames, 4 consultório/pronto atendimento, 5 procedimentos
    Public Property Modo As Integer = 0
    Public Property Categoria As String = ""
    Public Property Especialidade As Integer = 0
    Public Property Especialidade2 As Integer = 0
    Public Property Especialidade3 As Integer = 0
    Public Property Especialidade4 As Integer = 0
    Public Property Dentista As Boolean = False
    Public Property Fisioterapeuta As Boolean = False
    Public Property Nutricionista As Boolean = False
    Public Property Otorrino As Boolean = False
    Public Property Oftalmo As Boolean = False
    Public Property Pericia As Boolean = False
    Public Property ConsultaCampanha As Boolean = False
    Public Property Internacao As Boolean = False
    Public Property LaboratorioAnalisesClinicas As Boolean = False
    Public Property FazExameNoConsultorio As Boolean = False
    Public Property UsaGrid As Boolean = False
    Public Property UsaServicoPrincipal As Boolean = False
    Public Property UsaAutorizacaoHospitalar As Boolean = False
    Public Property UsaLogLocal As Boolean = False
    Public Property LiberaCorrecoes As Boolean = False
    Public Property LiberaDigitacaoDireta As Boolean = False
    Public Property LiberaDigitacaoOffLine As Boolean = False
    Public Property LiberaRestricoesDigitacaoRPJ As Boolean = False
    Public Property ResponsavelFinanceiro_Id As Integer = 0
    ' minutos sem uso antes de fechar o programa
    Public Property Expirar As Integer = 0
    ' A alfabética, C código
    Public Property OrdemClassificacaoServicos As String = "A"
    Public Property PoolDeConexao As Boolean = True
    Public Property Alerta As String = ""
#End Region

    ''' <summary>Carrega o prestador da tabela prestador; 0 é nenhum prestador.</summary>
    Public Sub New(ByVal IdPrestador As Integer)
        If IdPrestador = 0 Then Exit Sub

        Dim ds As DataSet = _PG.DsQuery("SELECT * FROM prestador WHERE id_prestador=@p1", IdPrestador)
        If ds.Tables(0).Rows.Count = 0 Then Exit Sub

        Dim r As DataRow = ds.Tables(0).Rows(0)
        Id = r("id_prestador")
        Nome = Texto(r("nome"))
        Endereco = Texto(r("endereco"))
        TipoPessoa = Texto(r("tipo_pessoa"))
        Modo = Val(Texto(r("modo")))
        Categoria = Texto(r("categoria"))
        Especialidade = Val(Texto(r("id_especialidade")))
        Especialidade2 = Val(Texto(r("id_especialidade2")))
        Especialidade3 = Val(Texto(r("id_especialidade3")))
        Especialidade4 = Val(Texto(r("id_especialidade4")))
        Dentista = Marcado(r("dentista"))
        Fisioterapeuta = Marcado(r("fisioterapeuta"))
        Nutricionista = Marcado(r("nutricionista"))
        Otorrino = Marcado(r("otorrino"))
        Oftalmo = Marcado(r("oftalmo"))
        Pericia = Marcado(r("pericia"))
        ConsultaCampanha = Marcado(r("consulta_campanha"))
        Internacao = Marcado(r("internacao"))
        LaboratorioAnalisesClinicas = Marcado(r("laboratorio_analises_clinicas"))
        FazExameNoConsultorio = Marcado(r("faz_exame_consultorio"))
        UsaGrid = Marcado(r("usa_grid"))
        UsaServicoPrincipal = Marcado(r("usa_servico_principal"))
        UsaAutorizacaoHospitalar = Marcado(r("usa_autorizacao_hospitalar"))
        UsaLogLocal = Marcado(r("usa_log_local"))
        LiberaCorrecoes = Marcado(r("libera_correcoes"))
        LiberaDigitacaoDireta = Marcado(r("libera_digitacao_direta"))
        LiberaDigitacaoOffLine = Marcado(r("libera_digitacao_offline"))
        LiberaRestricoesDigitacaoRPJ = Marcado(r("libera_restricoes_rpj"))
        ResponsavelFinanceiro_Id = Val(Texto(r("id_responsavel_financeiro")))
        Expirar = Val(Texto(r("expirar")))
    End Sub

#Region "Metodos"
    ''' <summary>
    ''' Se o prestador pode registrar atendimento na data informada fora do fluxo identificado
    ''' (RPJ, alta hospitalar); avisa o usuário do motivo quando não pode.
    ''' </summary>
    Public Function VerificaRestricoesOffLine(ByVal DataAtendimento As Date, ByVal StrTipo As String) As Boolean
        Dim vsMotivo As String = ""
        Dim ds As DataSet = _PG.DsQuery("SELECT current_date, (SELECT max(data_fechamento_sistema) FROM setup)")
        If ds.Tables(0).Rows.Count = 0 Then
            vsMotivo = "Não foi possível verificar as restrições de digitação."
        ElseIf DataAtendimento.Date > CDate(ds.Tables(0).Rows(0)(0)) Then
            vsMotivo = "Impossível informar data superior a data atual."
        ElseIf Not IsDBNull(ds.Tables(0).Rows(0)(1)) AndAlso DataAtendimento.Date < CDate(ds.Tables(0).Rows(0)(1)) Then
            vsMotivo = "Impossível informar data inferior a data de fechamento do sistema (" & Format(CDate(ds.Tables(0).Rows(0)(1)), "dd/MM/yyyy") & ")."
        End If
        If vsMotivo = "" Then Return True
        MsgBox(vsMotivo, MsgBoxStyle.Critical, "Registro não permitido para " & Nome)
        Return False
    End Function

    ''' <summary>Põe em Alerta as pendências da documentação do prestador ("" quando não há).</summary>
    Public Sub VerificaSituacaoDocumentacao()
        Alerta = ""
        Dim ds As DataSet = _PG.DsQuery("SELECT situacao, vencimento, to_ascii(observacao,'LATIN1'), vencimento < current_date FROM prestador_documentos WHERE id_prestador=@p1", Id)
        If ds.Tables(0).Rows.Count = 0 Then
            Alerta = "Documentação do prestador não foi enviada. Realize o UpLoad dos documentos."
            Exit Sub
        End If
        Dim r As DataRow = ds.Tables(0).Rows(0)
        Select Case Texto(r(0))
            Case "P" : Alerta = "Documentação do prestador está pendente de validação."
            Case "R" : Alerta = "Documentação do prestador foi rejeitada. " & Texto(r(2))
            Case "S" : Alerta = "Documentação do prestador está suspensa. " & Texto(r(2))
        End Select
        If Not IsDBNull(r(3)) AndAlso r(3) Then
            If Alerta <> "" Then Alerta &= vbNewLine
            Alerta &= "Documentação do prestador está vencida desde " & Format(CDate(r(1)), "dd/MM/yyyy") & ". Realize o UpLoad dos documentos atualizados."
        End If
        Alerta = Trim(Alerta)
    End Sub

    ''' <summary>Põe em Alerta os atendimentos do prestador pendentes de upload ("" quando não há).</summary>
    Public Sub VerificaSituacaoAtendimentos()
        Alerta = ""
        Dim ds As DataSet = _PG.DsQuery("SELECT count(*) FROM atendimento a WHERE a.id_medico=@p1 and a.situacao='P'" &
                                        " and date_trunc('month', a.dt_alteracao)=date_trunc('month', current_date)" &
                                        " and not exists (SELECT 1 FROM upload u WHERE u.id_prestador=a.id_medico and u.identificador=cast(a.id_atendimento as varchar))", Id)
        If ds.Tables(0).Rows.Count > 0 AndAlso ds.Tables(0).Rows(0)(0) > 0 Then
            Alerta = "Existem " & ds.Tables(0).Rows(0)(0) & " atendimento(s) do mês pendente(s) de UpLoad da prescrição/despesas. Sem o UpLoad não serão disponibilizados para pagamento."
        End If
    End Sub
#End Region

#Region "Auxiliares"
    Private Function Texto(ByVal valor As Object) As String
        If IsDBNull(valor) Then Return ""
        Return Trim(CStr(valor))
    End Function

    ' marcações guardadas como S/N
    Private Function Marcado(ByVal valor As Object) As Boolean
        Return Texto(valor) = "S"
    End Function
#End Region

End Class
