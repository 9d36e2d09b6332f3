''' <summary>
''' Contribuinte (titular) ou dependente, pela tabela pessoas.
''' </summary>
Public Class ClsPessoa

#Region "Propriedades"
    ''' <summary>
    ''' A value of 0 means no person is loaded; both Inicializar and a failed CarregarPessoa leave
    ''' it at 0.
    ''' </summary>
    Public Property Id As Integer = 0
    Public Property Matricula As String = ""
    Public Property Nome As String = ""
    ''' <summary>
    ''' Filled from the LEFT JOIN, so it is "" when the matricula has no person of user type 2; for
    ''' a titular the join normally matches the person's own row.
    ''' </summary>
    Public Property NomeTitular As String = ""
    ' A ativo, S suspenso, T transferido/terminado
    Public Property Situacao As String = ""
    Public Property SituacaoAuxiliar As String = ""
    Public Property CPF As String = ""
    Public Property RG As String = ""
    Public Property Endereco As String = ""
    Public Property Bairro As String = ""
    Public Property Cidade As String = ""
    Public Property Telefone As String = ""
    Public Property Celular As String = ""
    Public Property Sexo As String = ""
    Public Property Email As String = ""
    Public Property EmailTitular As String = ""
    ' N nenhum, E email, S sms, W whatsapp
    Public Property TipoComunicacao As String = ""
    Public Property TipoComunicacaoTitular As String = ""
    ' 2 titular
    Public Property TipoUsuarioId As Integer = 0
    Public Property EstadoCivilId As Integer = 0
    Public Property SecretariaId As Integer = 0
    Public Property CargoId As Integer = 0
    ''' <summary>
    ''' Menor12anos compares this value against Date.MinValue to tell an unknown birth date apart
    ''' from a real one.
    ''' </summary>
    Public Property DataNascimento As Date
    Public Property DataNascimentoTitular As Date
    Public Property DataGestante As Date
    Public Property DataConsignacao As Date
    Public Property ValorConsignacao As Decimal = 0
    Public Property DataLiberaçãoPericia As Date
    Public Property DataLiberaçãoExtracao3M As Date
    Public Property DataRecadastramento As Date
    Public Property DataSenhaPessoa As Date
    Public Property SenhaDaPessoaNoBanco As String = ""
    Public Property LiberaUsoPorSenha As Boolean = False
    ''' <summary>
    ''' CarregarPessoa sets this flag, and it widens ValidarBiometria to any fingerprint of the same
    ''' matricula; a child who turns 12 tomorrow is still under 12 today, and on the birthday itself
    ''' the flag becomes false.
    ''' </summary>
    Public Property Menor12anos As Boolean = False
    ''' <summary>
    ''' Holds the highest open authorization id, or 0 when none is open.
    ''' </summary>
    Public Property AutorizacaoFisioterapia As Integer = 0
    Public Property AutorizacoesEmAberto As Integer = 0
    ''' <summary>
    ''' Sums only the server's current year, counted by dt_alteracao.
    ''' </summary>
    Public Property TotalDespesasConsignadas As Decimal = 0
    Public Property ExamesClinicosRealizadosNoAnoCorrente As Integer = 0
#End Region

#Region "Metodos"
    ''' <summary>Volta ao estado sem pessoa (Id 0).</summary>
    Public Sub Inicializar()
        ' Resets every property, including the counters filled by the extra queries, so a reused
        ' object never mixes two people's data.
        Id = 0 : Matricula = "" : Nome = "" : NomeTitular = "" : Situacao = "" : SituacaoAuxiliar = ""
        CPF = "" : RG = "" : Endereco = "" : Bairro = "" : Cidade = "" : Telefone = "" : Celular = "" : Sexo = "" : Email = "" : EmailTitular = ""
        TipoComunicacao = "" : TipoComunicacaoTitular = "" : TipoUsuarioId = 0 : EstadoCivilId = 0 : SecretariaId = 0 : CargoId = 0
        DataNascimento = Nothing : DataNascimentoTitular = Nothing : DataGestante = Nothing : DataConsignacao = Nothing
        ValorConsignacao = 0 : DataLiberaçãoPericia = Nothing : DataLiberaçãoExtracao3M = Nothing : DataRecadastramento = Nothing
        DataSenhaPessoa = Nothing : SenhaDaPessoaNoBanco = "" : LiberaUsoPorSenha = False : Menor12anos = False
        AutorizacaoFisioterapia = 0 : AutorizacoesEmAberto = 0 : TotalDespesasConsignadas = 0 : ExamesClinicosRealizadosNoAnoCorrente = 0
    End Sub

    ''' <summary>
    ''' Carrega a pessoa; os dados do titular vêm da pessoa da mesma matricula com tipo de usuário 2.
    ''' </summary>
    Public Function CarregarPessoa(ByVal IdPessoa As Integer) As Boolean
        ' Cleared before querying, so a False return leaves the object empty instead of holding
        ' the previous person.
        Inicializar()

        ' The LEFT JOIN keeps the person even without a titular; when the matricula has several
        ' type-2 rows, ORDER BY with LIMIT 1 keeps the one with the lowest id_pessoa, so at most
        ' one row comes back.
        Dim ds As DataSet = _PG.DsQuery("SELECT p.*, t.nome as nome_titular, t.email as email_titular, t.tipo_comunicacao as tipo_comunicacao_titular, t.dt_nascimento as dt_nascimento_titular" &
                                        " FROM pessoas p LEFT JOIN pessoas t ON t.matricula=p.matricula and t.id_tipo_usuario=2" &
                                        " WHERE p.id_pessoa=@p1 ORDER BY t.id_pessoa LIMIT 1", IdPessoa)
        If ds.Tables(0).Rows.Count = 0 Then Return False

        Dim r As DataRow = ds.Tables(0).Rows(0)
        ' This value cannot be null, because the row matched on this column.
        Id = r("id_pessoa")
        Matricula = Texto(r("matricula"))
        Nome = Texto(r("nome"))
        NomeTitular = Texto(r("nome_titular"))
        Situacao = Texto(r("situacao"))
        SituacaoAuxiliar = Texto(r("situacao_auxiliar"))
        CPF = Texto(r("cpf"))
        RG = Texto(r("rg"))
        Endereco = Texto(r("endereco"))
        Bairro = Texto(r("bairro"))
        Cidade = Texto(r("cidade"))
        Telefone = Texto(r("telefone"))
        Celular = Texto(r("num_celular"))
        Sexo = Texto(r("sexo"))
        Email = Texto(r("email"))
        EmailTitular = Texto(r("email_titular"))
        TipoComunicacao = Texto(r("tipo_comunicacao"))
        TipoComunicacaoTitular = Texto(r("tipo_comunicacao_titular"))
        ' Val on trimmed text, so null or non-numeric text gives 0.
        TipoUsuarioId = Val(Texto(r("id_tipo_usuario")))
        EstadoCivilId = Val(Texto(r("id_estado_civil")))
        SecretariaId = Val(Texto(r("id_secretaria")))
        CargoId = Val(Texto(r("id_cargo")))
        DataNascimento = Data(r("dt_nascimento"))
        DataNascimentoTitular = Data(r("dt_nascimento_titular"))
        DataGestante = Data(r("dt_gestante"))
        DataConsignacao = Data(r("dt_consignacao"))
        ' Null is turned into 0 explicitly, because CDec cannot convert DBNull.
        ValorConsignacao = If(IsDBNull(r("valor_consignacao")), 0D, CDec(r("valor_consignacao")))
        DataLiberaçãoPericia = Data(r("dt_libera_pericia"))
        DataLiberaçãoExtracao3M = Data(r("dt_libera_extracao"))
        DataRecadastramento = Data(r("dt_recadastramento"))
        DataSenhaPessoa = Data(r("senha_data"))
        SenhaDaPessoaNoBanco = Texto(r("senha"))
        ' True only when the column holds exactly "S".
        LiberaUsoPorSenha = (Texto(r("solsalia_senha")) = "S")
        ' menor de 12 anos completos na data de hoje
        Menor12anos = DataNascimento > Date.MinValue And DataNascimento.AddYears(12) > Date.Today

        ' autorizações de fisioterapia com sessões a realizar (a última fica como a autorização em uso)
        ds = _PG.DsQuery("SELECT count(*), coalesce(max(id_atendimento_autorizacao),0) FROM atendimento_autorizacao" &
                         " WHERE id_pessoa=@p1 and sessoes_realizadas < sessoes_autorizadas and coalesce(situacao,'')<>'C'", Id)
        ' count(*) with coalesce returns one row even when no authorization matches, which gives 0
        ' and 0.
        If ds.Tables(0).Rows.Count > 0 Then
            ' Counts the authorizations that still have sessions left and are not in situation C.
            AutorizacoesEmAberto = ds.Tables(0).Rows(0)(0)
            ' When several authorizations are open, the highest id becomes the one in use.
            AutorizacaoFisioterapia = ds.Tables(0).Rows(0)(1)
        End If

        ' despesas hospitalares (prestador modo 1) consignadas no ano corrente
        ds = _PG.DsQuery("SELECT coalesce(sum(a.valor),0) FROM atendimento a INNER JOIN prestador pr ON pr.id_prestador=a.id_medico" &
                         " WHERE a.id_pessoa=@p1 and pr.modo=1 and coalesce(a.situacao,'')<>'C'" &
                         " and extract(year from a.dt_alteracao)=extract(year from current_date)", Id)
        ' Only attendances not in situation C, at providers with mode 1, are summed; the query
        ' joins on id_medico to read the provider's mode.
        If ds.Tables(0).Rows.Count > 0 Then TotalDespesasConsignadas = ds.Tables(0).Rows(0)(0)

        ' exames de análises clínicas realizados no ano corrente
        ds = _PG.DsQuery("SELECT count(*) FROM atendimento a INNER JOIN atendimento_servico ats USING (id_atendimento)" &
                         " INNER JOIN prestador pr ON pr.id_prestador=a.id_medico" &
                         " WHERE a.id_pessoa=@p1 and pr.laboratorio_analises_clinicas='S' and coalesce(a.situacao,'')<>'C'" &
                         " and extract(year from a.dt_alteracao)=extract(year from current_date)", Id)
        ' Counts service lines, not attendances, so one attendance with three services at a
        ' clinical-analysis laboratory adds 3.
        If ds.Tables(0).Rows.Count > 0 Then ExamesClinicosRealizadosNoAnoCorrente = ds.Tables(0).Rows(0)(0)

        Return True
    End Function

    ''' <summary>Id do documento da pessoa guardado no GED para o tipo de upload; 0 se não houver.</summary>
    Public Function VerificaDocumentoGED(ByVal IdTipoUpload As Integer) As Integer
        ' Matches by upload type and by this person's Id as the linked record; sorting descending
        ' returns the most recent upload.
        Dim ds As DataSet = _PG.DsQuery("SELECT id_upload FROM upload WHERE id_tipo_upload=@p1 and id_tabela_vinculada=@p2 ORDER BY id_upload DESC LIMIT 1", IdTipoUpload, Id)
        ' A result of 0 means no document of that type is linked to the person.
        If ds.Tables(0).Rows.Count = 0 Then Return 0
        Return ds.Tables(0).Rows(0)(0)
    End Function

    ''' <summary>
    ''' A digital identificada é desta pessoa; para menores de 12 anos basta ser da mesma matricula.
    ''' </summary>
    Public Function ValidarBiometria(ByVal IdDigital As Integer) As Boolean
        ' CarregarPessoa must run first, because Id, Menor12anos and Matricula come from it; @p3
        ' carries Menor12anos, so for an adult only the exact person matches, while for a child
        ' any person of the same matricula is accepted.
        Dim ds As DataSet = _PG.DsQuery("SELECT count(*) FROM digital d INNER JOIN pessoas p USING (id_pessoa)" &
                                        " WHERE d.id_digital=@p1 and (p.id_pessoa=@p2 or (@p3 and p.matricula=@p4))",
                                        IdDigital, Id, Menor12anos, Matricula)
        ' True when at least one row matched; an unknown fingerprint id gives a count of 0 and
        ' False.
        Return ds.Tables(0).Rows.Count > 0 AndAlso ds.Tables(0).Rows(0)(0) > 0
    End Function

    ''' <summary>
    ''' Sessões de fisioterapia da autorização já registradas na semana corrente (domingo a sábado).
    ''' DiaDaSemana é o DayOfWeek da data do servidor (0 domingo ... 6 sábado).
    ''' </summary>
    Public Function ConsultasFisioterapiasNoPrazo(ByVal StrMatricula As String, ByVal DiaDaSemana As Integer, ByVal IdAutorizacao As Integer) As Integer
        ' The window runs from the last Sunday to the next Saturday; with DiaDaSemana 3
        ' (Wednesday), it covers current_date - 3 to current_date + 3. StrMatricula is compared
        ' with matricula cast to text, so the text must match exactly.
        Dim ds As DataSet = _PG.DsQuery("SELECT count(*) FROM atendimento WHERE tipo_servico='CF' and autorizacao=@p1 and cast(matricula as varchar)=@p2" &
                                        " and coalesce(situacao,'')<>'C' and dt_alteracao between current_date - @p3 and current_date - @p3 + 6",
                                        IdAutorizacao, StrMatricula, DiaDaSemana)
        ' count(*) always returns a row, so this guard and the value below normally yield the
        ' count itself, 0 when there are no sessions.
        If ds.Tables(0).Rows.Count = 0 Then Return 0
        Return ds.Tables(0).Rows(0)(0)
    End Function
#End Region

#Region "Auxiliares"
    Private Function Texto(ByVal valor As Object) As String
        ' Turns a database null into "" and trims, so callers can compare text without null
        ' checks.
        If IsDBNull(valor) Then Return ""
        Return Trim(CStr(valor))
    End Function

    ' data não informada fica 01/01/0001
    Private Function Data(ByVal valor As Object) As Date
        If IsDBNull(valor) Then Return Nothing
        Return CDate(valor)
    End Function
#End Region

End Class
