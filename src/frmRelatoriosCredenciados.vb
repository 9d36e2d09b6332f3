''' <summary>
''' Relatórios do prestador atual num período: "Atendimentos", "ResumoPacotes", "Faturamento",
''' "Exames" e a tabela de serviços "TabelaCBHPM" (esta sem período).
''' </summary>
Public Class frmRelatoriosCredenciados

    ''' <summary>
    ''' Set by the calling menu before the form is shown. Any value not listed in TituloRelatorio
    ''' and CarregaRelatorio falls back to the attendance list.
    ''' </summary>
    Public vsRelatorio As String = "Atendimentos"

    Private Sub frmRelatoriosCredenciados_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The default period runs from the first day of the current month to today.
        DtpInicio.Value = New Date(Date.Today.Year, Date.Today.Month, 1)
        DtpFim.Value = Date.Today
    End Sub

    ' O mesmo formulário serve a vários menus: o título e a grade seguem o relatório pedido
    Private Sub frmRelatoriosCredenciados_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' The title includes the provider name, so a change of report key or provider resets the
        ' title and clears the grid. This keeps the old report's rows from showing under the new
        ' title.
        If Me.Text <> TituloRelatorio() Then
            Me.Text = TituloRelatorio()
            DgvRelatorio.DataSource = Nothing
        End If
    End Sub

    Private Function TituloRelatorio() As String
        ' The keys must match those in CarregaRelatorio. For example, "Exames" gives
        ' "Exames/Procedimentos Realizados - " followed by the provider's name.
        Select Case vsRelatorio
            Case "ResumoPacotes" : TituloRelatorio = "Resumo de Pacotes"
            Case "Faturamento" : TituloRelatorio = "Espelho de NF - Faturamento"
            Case "Exames" : TituloRelatorio = "Exames/Procedimentos Realizados"
            Case "TabelaCBHPM" : TituloRelatorio = "Tabela de Serviços CBHPM"
            Case Else : TituloRelatorio = "Atendimentos"
        End Select
        TituloRelatorio &= " - " & oMedicoConveniado.Nome
    End Function

    Private Sub BtnGerar_Click(sender As Object, e As EventArgs) Handles BtnGerar.Click
        CarregaRelatorio()
    End Sub

    Public Sub CarregaRelatorio()
        Dim StrSQL As String

        ' Every query filters on the provider id as @p1. The period queries use @p2 and @p3 as the
        ' start and end dates.
        Select Case vsRelatorio
            ' Only attendances of type 'CF' are counted, grouped per authorization. Sessions and
            ' value cover just the period, while Autorizadas and Realizadas come from the
            ' authorization row.
            Case "ResumoPacotes"
                ' pacotes de fisioterapia: autorizações e sessões realizadas no período
                StrSQL = "SELECT aa.id_atendimento_autorizacao as ""Autorização"", aa.data as ""Data"", aa.matricula as ""Matrícula"", to_ascii(p.nome,'LATIN1') as ""Paciente"", " &
                         "aa.sessoes_autorizadas as ""Autorizadas"", aa.sessoes_realizadas as ""Realizadas"", count(a.id_atendimento)::integer as ""Sessões no período"", sum(a.valor) as ""Valor"" " &
                         "FROM atendimento a inner join atendimento_autorizacao aa on aa.id_atendimento_autorizacao=a.autorizacao " &
                         "inner join pessoas p on p.id_pessoa=aa.id_pessoa " &
                         "WHERE a.id_medico=@p1 and a.tipo_servico='CF' and a.dt_alteracao between @p2 and @p3 " &
                         "GROUP BY 1,2,3,4,5,6 ORDER BY 1"
            ' One row per service, ordered by description, summing the service lines of the
            ' period's attendances.
            Case "Faturamento"
                ' valores a faturar por serviço: total, parte do prestador e parte do contribuinte
                StrSQL = "SELECT s.id_servico as ""Serviço"", to_ascii(s.descricao,'LATIN1') as ""Descrição"", count(*)::integer as ""Quantidade"", " &
                         "sum(ats.valor) as ""Valor"", sum(ats.valor_prestador) as ""Valor Prestador"", sum(ats.valor_contribuinte) as ""Valor Contribuinte"" " &
                         "FROM atendimento a inner join atendimento_servico ats using(id_atendimento) inner join servico s using(id_servico) " &
                         "WHERE a.id_medico=@p1 and a.dt_alteracao between @p2 and @p3 " &
                         "GROUP BY 1,2 ORDER BY 2"
            ' One row per service line. The cbhpm_capitulo > '0' filter is a text comparison.
            Case "Exames"
                ' exames e procedimentos (serviços com código CBHPM) realizados
                StrSQL = "SELECT a.dt_alteracao as ""Data"", a.id_atendimento as ""Atendimento"", a.matricula as ""Matrícula"", to_ascii(p.nome,'LATIN1') as ""Paciente"", " &
                         "s.cbhpm_capitulo as ""CBHPM"", to_ascii(s.descricao,'LATIN1') as ""Exame/Procedimento"", ats.valor as ""Valor"" " &
                         "FROM atendimento a inner join atendimento_servico ats using(id_atendimento) inner join servico s using(id_servico) " &
                         "inner join pessoas p on p.id_pessoa=a.id_pessoa " &
                         "WHERE a.id_medico=@p1 and a.dt_alteracao between @p2 and @p3 and s.cbhpm_capitulo > '0' " &
                         "ORDER BY 1,2"
            ' Ignores the period and lists the active services linked to the provider, ordered by
            ' description.
            Case "TabelaCBHPM"
                StrSQL = "SELECT s.id_servico as ""Serviço"", s.cbhpm_capitulo as ""CBHPM"", to_ascii(s.descricao,'LATIN1') as ""Descrição"", s.valor as ""Valor"" " &
                         "FROM servico s inner join prestador_servicos ps on ps.id_servico=s.id_servico " &
                         "WHERE ps.id_prestador=@p1 and s.ativo='S' ORDER BY 3"
            ' One row per attendance, ordered by date and then hour.
            Case Else
                StrSQL = "SELECT a.id_atendimento as ""Atendimento"", a.dt_alteracao as ""Data"", a.hr_alteracao as ""Hora"", a.matricula as ""Matrícula"", " &
                         "to_ascii(p.nome,'LATIN1') as ""Paciente"", a.tipo_servico as ""Tipo"", a.valor as ""Valor"", a.situacao as ""Situação"" " &
                         "FROM atendimento a inner join pessoas p on p.id_pessoa=a.id_pessoa " &
                         "WHERE a.id_medico=@p1 and a.dt_alteracao between @p2 and @p3 ORDER BY 2,3"
        End Select

        ' .Date drops the pickers' time parts. The first table of the result replaces the grid's
        ' data source.
        DgvRelatorio.DataSource = _PG.DsQuery(StrSQL, oMedicoConveniado.Id, DtpInicio.Value.Date, DtpFim.Value.Date).Tables(0)
    End Sub

End Class
