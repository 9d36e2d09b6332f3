''' <summary>
''' Relatórios do contribuinte aberto no cadastro (Main._gPessoa): "Atendimentos".
''' </summary>
Public Class formRelatoriosCadastro

    Public vsRelatorio As String = "Atendimentos"

    ' O formulário pode já estar aberto: a cada ativação mostra a pessoa atual (e ao ser mostrado: sem gerenciador de janelas, o Mono não ativa a janela)
    Private Sub formRelatoriosCadastro_Activated(sender As Object, e As EventArgs) Handles Me.Activated, Me.Shown
        CarregaRelatorio()
    End Sub

    Public Sub CarregaRelatorio()
        If Main._gPessoa Is Nothing Then Exit Sub
        Me.Text = "Atendimentos - " & Main._gPessoa.Matricula & " - " & Main._gPessoa.Nome

        If vsRelatorio = "Atendimentos" Then
            DgvRelatorio.DataSource = _PG.DsQuery("SELECT a.id_atendimento as ""Atendimento"", a.dt_alteracao as ""Data"", a.hr_alteracao as ""Hora"", " &
                                                  "to_ascii(pr.nome,'LATIN1') as ""Prestador"", to_ascii(s.descricao,'LATIN1') as ""Serviço"", ats.valor as ""Valor"", " &
                                                  "ats.valor_contribuinte as ""Valor Contribuinte"", a.situacao as ""Situação"" " &
                                                  "FROM atendimento a left join atendimento_servico ats using(id_atendimento) left join servico s using(id_servico) " &
                                                  "left join prestador pr on pr.id_prestador=a.id_medico " &
                                                  "WHERE a.id_pessoa=@p1 ORDER BY a.dt_alteracao desc, a.id_atendimento desc", Main._gPessoa.Id).Tables(0)
        End If
    End Sub

End Class
