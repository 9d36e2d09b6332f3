''' <summary>
''' Balcão de atendimento: a matrícula digitada lista as pessoas dela com a situação, os últimos
''' atendimentos e as autorizações em aberto.
''' </summary>
Public Class FormBalcao

    ''' <summary>
    ''' Pressing Enter loads the three grids from the trimmed text, even when it is blank; only the
    ''' Leave handler skips blank input.
    ''' </summary>
    Private Sub CmbMatricula_KeyDown(sender As Object, e As KeyEventArgs) Handles CmbMatricula.KeyDown
        If e.KeyCode = Keys.Enter Then CarregaBalcao(Trim(CmbMatricula.Text))
    End Sub

    ''' <summary>
    ''' Leaving the combo reloads as well, so pressing Enter and then moving focus runs the three
    ''' queries a second time.
    ''' </summary>
    Private Sub CmbMatricula_Leave(sender As Object, e As EventArgs) Handles CmbMatricula.Leave
        If Trim(CmbMatricula.Text) <> "" Then CarregaBalcao(Trim(CmbMatricula.Text))
    End Sub

    Public Sub CarregaBalcao(StrMatricula As String)
        ' Situation codes A, S and T become words, and any other code is shown as stored. to_ascii
        ' strips accents from LATIN1 names.
        DgvPessoas.DataSource = _PG.DsQuery("SELECT p.id_pessoa as ""Id"", to_ascii(p.nome,'LATIN1') as ""Nome"", p.dt_nascimento as ""Nascimento"", " &
                                            "case p.situacao when 'A' then 'Ativo' when 'S' then 'Suspenso' when 'T' then 'Temporário' else p.situacao end as ""Situação"" " &
                                            "FROM pessoas p WHERE p.matricula=@p1 ORDER BY p.id_pessoa", StrMatricula).Tables(0)

        ' Returns at most 20 attendances, newest first, with ties on the date broken by the higher
        ' id. The left join keeps attendances that have no provider, leaving Prestador empty.
        DgvAtendimentos.DataSource = _PG.DsQuery("SELECT a.id_atendimento as ""Atendimento"", a.dt_alteracao as ""Data"", a.hr_alteracao as ""Hora"", " &
                                                 "to_ascii(p.nome,'LATIN1') as ""Paciente"", to_ascii(pr.nome,'LATIN1') as ""Prestador"", a.tipo_servico as ""Tipo"", a.valor as ""Valor"", a.situacao as ""Situação"" " &
                                                 "FROM atendimento a inner join pessoas p using(id_pessoa) left join prestador pr on pr.id_prestador=a.id_medico WHERE p.matricula=@p1 " &
                                                 "ORDER BY a.dt_alteracao desc, a.id_atendimento desc LIMIT 20", StrMatricula).Tables(0)

        ' An authorization is listed only while it is not situacao 'C' and has sessions left. For
        ' example, 5 authorized and 3 realized is shown, but 5 and 5 is not.
        DgvAutorizacoes.DataSource = _PG.DsQuery("SELECT aa.id_atendimento_autorizacao as ""Autorização"", aa.data as ""Data"", to_ascii(p.nome,'LATIN1') as ""Paciente"", " &
                                                 "to_ascii(pr.nome,'LATIN1') as ""Prestador"", aa.tipo as ""Tipo"", aa.sessoes_autorizadas as ""Autorizadas"", aa.sessoes_realizadas as ""Realizadas"" " &
                                                 "FROM atendimento_autorizacao aa inner join pessoas p using(id_pessoa) left join prestador pr on pr.id_prestador=aa.id_prestador " &
                                                 "WHERE p.matricula=@p1 and aa.situacao<>'C' and aa.sessoes_realizadas < aa.sessoes_autorizadas " &
                                                 "ORDER BY aa.data desc", StrMatricula).Tables(0)
    End Sub

End Class
