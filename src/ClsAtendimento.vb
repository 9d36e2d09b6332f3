''' <summary>
''' Atendimento (tabela atendimento e seus serviços em atendimento_servico): o FormAtendimento
''' preenche o estado, e a classe grava, corrige, cancela e imprime o comprovante.
''' </summary>
Public Class ClsAtendimento

#Region "Variaveis de CLASSE"
    Public IdAtendimento As Long = 0
    Public IdAtendimentoPendente As Long = 0
    Public IdAutorizacaoHospitalar As Integer = 0
    Public IdAutorizacaoRemota As Long = 0
    Public IdAutorizacaoFisioterapia As Integer = 0
    Public IdResponsavelFinanceiro As Long = 0
    ' 1 identificado, 2 offline, 3 remota regulada, 4 RPJ, 5 BNI, 6 SMS, 8 QR Code, 9 remota
    Public IntTipoDigitacao As Integer = 1
    ' N normal, E excedente, P pendente
    Public StrTipoConsulta As String = "N"
    ' Data em SQL: CURRENT_DATE ou 'yyyy/MM/dd'
    Public vsDataConsulta As String = ""
    Public Justificativa As String = ""
    Public BolCorrecao As Boolean = False
    Public BolValidacaoPorSenha As Boolean = False
    Public BolGravidaAutorizada As Boolean = False
    Public BolGuiaSemLimite As Boolean = False
    Public VisitaHospitalar As Boolean = False
    Public ValorVisitaHospitalar As Decimal = 0
    ' valor_visita da guia (a diária)
    Public ValorVisitaDiaria As Decimal = 0
    Private vnDiasInternacao As Integer = 0
    Public DataBaixa As Date
    Public DataAlta As Date
    Public IntDente As Integer = 0
    Public ValorServicoPrincipal As Decimal = 0
    Public ValorServicoPrincipalPrestador As Decimal = 0
    Public ValorServicoPrincipalContribuinte As Decimal = 0

    ' Serviços do grid, na posição da linha do grid
    Public IntServico(99) As Integer
    Public DecValor(99) As Decimal
    ' Equipe hospitalar: 0 e 1 médicos, 2 e 3 auxiliares, 4 anestesista
    Public idGlo_MedicoHospitalar(4) As Integer
    Public vnTotalServicosGrid As Decimal = 0
    Public vnContaServicosGrid As Integer = 0

    Private ReadOnly vetFuncaoEquipe As String() = {"P1", "P2", "A1", "A2", "AN"}
#End Region

#Region "Inicialização e totais"

    ''' <summary>
    ''' Dias da internação. Informar os dias volta o valor da visita à diária da guia, que o
    ''' formulário multiplica pelos dias a cada gravação.
    ''' </summary>
    Public Property DiasInternacao As Integer
        Get
            Return vnDiasInternacao
        End Get
        Set(value As Integer)
            vnDiasInternacao = value
            ValorVisitaHospitalar = ValorVisitaDiaria
        End Set
    End Property

    Public Sub Inicializar()
        IdAtendimento = 0
        IdAtendimentoPendente = 0
        IdAutorizacaoHospitalar = 0
        IdAutorizacaoRemota = 0
        IdAutorizacaoFisioterapia = 0
        IdResponsavelFinanceiro = 0
        IntTipoDigitacao = 1
        StrTipoConsulta = "N"
        vsDataConsulta = ""
        Justificativa = ""
        BolCorrecao = False
        BolValidacaoPorSenha = False
        BolGravidaAutorizada = False
        BolGuiaSemLimite = False
        VisitaHospitalar = False
        ValorVisitaHospitalar = 0
        ValorVisitaDiaria = 0
        DiasInternacao = 0
        DataBaixa = Nothing
        DataAlta = Nothing
        IntDente = 0
        ValorServicoPrincipal = 0
        ValorServicoPrincipalPrestador = 0
        ValorServicoPrincipalContribuinte = 0
        Array.Clear(idGlo_MedicoHospitalar, 0, idGlo_MedicoHospitalar.Length)
        InicializaGrid()
    End Sub

    Public Sub InicializaGrid()
        Array.Clear(IntServico, 0, IntServico.Length)
        Array.Clear(DecValor, 0, DecValor.Length)
        vnTotalServicosGrid = 0
        vnContaServicosGrid = 0
    End Sub

    ''' <summary>Serviço principal mais o total do grid.</summary>
    Public Function TotalAtendimento() As Decimal
        Return ValorServicoPrincipal + vnTotalServicosGrid
    End Function

    ''' <summary>Recalcula total e quantidade do grid pelos valores da coluna informada.</summary>
    Public Sub TotalizaGrid(ByVal Grid As DataGridView, ByVal vnColuna As Integer)
        vnTotalServicosGrid = 0
        vnContaServicosGrid = 0
        For i As Integer = 0 To Grid.Rows.Count - 1
            If Grid.Rows(i).Cells(vnColuna).Value > 0 Then
                vnTotalServicosGrid += CDec(Grid.Rows(i).Cells(vnColuna).Value)
                vnContaServicosGrid += 1
            End If
        Next
    End Sub

#End Region

#Region "Validações"

    ''' <summary>
    ''' Procura a guia hospitalar em aberto do paciente. Devolve o identificador, ou 0 (com aviso)
    ''' quando não há guia.
    ''' </summary>
    Public Function BuscaAutorizacao(ByVal IdPessoa As Integer) As Integer
        Dim ds As DataSet = _PG.DsQuery("select id_hospitalar, sem_limite, visita_hospitalar, valor_visita from hospitalar " &
                                        "where id_pessoa=@p1 and situacao='A' order by id_hospitalar desc limit 1", IdPessoa)
        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Paciente não possui Guia de Autorização Hospitalar em aberto." & vbCr & "Para prosseguir é necessário que a PELRENOR autorize o procedimento.", MsgBoxStyle.Information, "Nenhuma Guia disponível")
            Return 0
        End If
        Dim linha As DataRow = ds.Tables(0).Rows(0)
        IdAutorizacaoHospitalar = linha("id_hospitalar")
        BolGuiaSemLimite = (linha("sem_limite").ToString = "S")
        VisitaHospitalar = (linha("visita_hospitalar").ToString = "S")
        ValorVisitaDiaria = If(IsDBNull(linha("valor_visita")), 0D, CDec(linha("valor_visita")))
        ValorVisitaHospitalar = ValorVisitaDiaria
        Return IdAutorizacaoHospitalar
    End Function

    ''' <summary>
    ''' Limite anual de consultas (setup.limite_anual_consultas): passando do limite a consulta
    ''' vira excedente (tipo E) se o usuário concordar. Falso interrompe a gravação.
    ''' IdServico 0 é a consulta informada no grid (ítem 1).
    ''' </summary>
    Public Function ValidaLimiteConsultasOuAtivaBonusExcedente(ByVal Pessoa As ClsPessoa, ByVal Medico As ClsMedico, ByVal IdServico As Integer) As Boolean
        ' só a consulta médica tem limite
        If IdServico <> 0 And IdServico <> 1 Then Return True
        Dim vnLimite As Integer = Val(_PG.DsQuery("select coalesce(max(limite_anual_consultas),0) from setup").Tables(0).Rows(0)(0).ToString)
        If vnLimite = 0 Then Return True
        Dim vnConsultas As Integer = Val(_PG.DsQuery("select count(*) from atendimento a inner join atendimento_servico ats using(id_atendimento) " &
                                                     "where a.id_pessoa=@p1 and ats.id_servico=1 and a.situacao<>'C' " &
                                                     "and extract(year from a.dt_alteracao)=extract(year from current_date)", Pessoa.Id).Tables(0).Rows(0)(0).ToString)
        If vnConsultas < vnLimite Then Return True
        If MsgBox("O paciente " & Pessoa.Nome & " já realizou " & vnConsultas & " consultas no ano corrente e o limite anual é de " & vnLimite & "." & vbCr &
                  "A consulta será registrada como EXCEDENTE, com valor maior para o contribuinte." & vbCr & vbCr &
                  "O paciente concorda e deseja prosseguir ?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Limite anual de consultas") = MsgBoxResult.No Then
            Return False
        End If
        StrTipoConsulta = "E"
        Return True
    End Function

#End Region

#Region "Gravação"

    ''' <summary>
    ''' Grava o atendimento: com IdServicoPrincipal o serviço principal, com 0 os serviços do grid.
    ''' Grava também a equipe hospitalar e as datas quando informadas e marca como usadas as
    ''' autorizações. Devolve o identificador novo, ou 0 (com o motivo) quando não gravou.
    ''' </summary>
    Public Function GravarAtendimento(ByVal Pessoa As ClsPessoa, ByVal Medico As ClsMedico, ByVal IdServicoPrincipal As Integer, ByVal TipoConsulta As String, ByVal Categoria As String) As Long
        Dim vnIdNovo As Long = 0
        Dim vnValor As Decimal = 0
        Dim vbFisioterapia As Boolean = (IdServicoPrincipal = 16981 And IdAutorizacaoFisioterapia > 0)

        If IdServicoPrincipal > 0 Then
            vnValor = ValorServicoPrincipal
        Else
            vnValor = ValorServicosGrid()
            If VisitaHospitalar Then vnValor += ValorVisitaHospitalar
        End If

        If Not _PG.Conectar(True) Then Return 0
        _PG.Execute("begin", False)
        _PG.Execute("insert into atendimento (id_pessoa, id_medico, id_juridica, tipo_servico, situacao, valor, data_pagamento, excedente, solsalia, login, ip, " &
                    "dt_alteracao, hr_alteracao, autorizacao, matricula, autorizacao_remota, autorizacao_hospitalar, dente, validacao_senha, justificativa, " &
                    "data_baixa, data_alta, dias_internacao, valor_visita_hospitalar) " &
                    "values (@p1, @p2, @p3, @p4, @p5, @p6, null, @p7, @p8, @p9, @p10, coalesce(@p11, current_date), to_char(current_timestamp, 'HH24:MI'), " &
                    "@p12, @p13, @p14, @p15, @p16, @p17, @p18, @p19, @p20, @p21, @p22)", False,
                    Pessoa.Id, Medico.Id, IdResponsavelFinanceiro, Categoria, IIf(TipoConsulta = "P", "P", "A"), vnValor,
                    IIf(TipoConsulta = "E", "S", "N"), IntTipoDigitacao, _u.Login, _t.ObtemEnderecoIP(), DataSQL(vsDataConsulta),
                    IIf(vbFisioterapia, IdAutorizacaoFisioterapia, 0), Pessoa.Matricula, IdAutorizacaoRemota, IdAutorizacaoHospitalar, IntDente,
                    IIf(BolValidacaoPorSenha, "S", "N"), Justificativa,
                    IIf(DataBaixa = Nothing, DBNull.Value, DataBaixa), IIf(DataAlta = Nothing, DBNull.Value, DataAlta), DiasInternacao,
                    IIf(IdServicoPrincipal = 0 And VisitaHospitalar, ValorVisitaHospitalar, 0D))
        Dim dr As Npgsql.NpgsqlDataReader = _PG.DrQuery("select lastval()", False)
        If _PG.RetornoExecute AndAlso dr.Read() Then vnIdNovo = dr(0)

        If vnIdNovo > 0 Then
            ' serviços
            If IdServicoPrincipal > 0 Then
                _PG.Execute("insert into atendimento_servico (id_atendimento, id_servico, valor, valor_prestador, valor_contribuinte) values (@p1, @p2, @p3, @p4, @p5)", False,
                            vnIdNovo, IdServicoPrincipal, ValorServicoPrincipal, ValorServicoPrincipalPrestador, ValorServicoPrincipalContribuinte)
            Else
                GravaServicosGrid(vnIdNovo)
            End If
            ' equipe hospitalar
            For i As Integer = 0 To idGlo_MedicoHospitalar.Length - 1
                If idGlo_MedicoHospitalar(i) > 0 Then
                    _PG.Execute("insert into atendimento_equipe (id_atendimento, id_medico, funcao) values (@p1, @p2, @p3)", False,
                                vnIdNovo, idGlo_MedicoHospitalar(i), vetFuncaoEquipe(i))
                End If
            Next
            ' autorizações usadas
            If vbFisioterapia Then
                _PG.Execute("update atendimento_autorizacao set sessoes_realizadas=coalesce(sessoes_realizadas,0)+1 where id_atendimento_autorizacao=@p1", False, IdAutorizacaoFisioterapia)
            End If
            If IdAutorizacaoRemota > 0 Then
                _PG.Execute("update atendimento_autorizacao set situacao='A' where id_atendimento_autorizacao=@p1", False, IdAutorizacaoRemota)
            End If
            If IdAutorizacaoHospitalar > 0 And Medico.UsaAutorizacaoHospitalar Then
                _PG.Execute("update hospitalar set situacao='U' where id_hospitalar=@p1", False, IdAutorizacaoHospitalar)
            End If
            _PG.Execute("commit", False)
        Else
            _PG.Execute("rollback", False)
        End If

        If vnIdNovo = 0 Or Not _PG.RetornoExecute Then
            MsgBox("Não foi possível gravar o atendimento: " & _PG.UltimoErro, MsgBoxStyle.Exclamation, "Gravação do atendimento")
            _PG.Desconectar()
            Return 0
        End If
        _PG.Desconectar()
        IdAtendimento = vnIdNovo
        Return vnIdNovo
    End Function

    ''' <summary>
    ''' Substitui os serviços e valores de um atendimento já gravado e registra a justificativa
    ''' no histórico.
    ''' </summary>
    Public Function SalvarCorrecoes(ByVal IdAtendimentoCorrecao As Long, ByVal Medico As ClsMedico, ByVal StrJustificativa As String, ByVal IdMedicoOriginal As Integer, ByVal Pessoa As ClsPessoa) As Boolean
        Dim vnValor As Decimal = ValorServicosGrid()
        Dim vsObservacao As String = StrJustificativa
        If IdMedicoOriginal > 0 And IdMedicoOriginal <> Medico.Id Then vsObservacao &= " (prestador " & IdMedicoOriginal & " para " & Medico.Id & ")"

        If Not _PG.Conectar(True) Then Return False
        _PG.Execute("begin", False)
        _PG.Execute("delete from atendimento_servico where id_atendimento=@p1", False, IdAtendimentoCorrecao)
        GravaServicosGrid(IdAtendimentoCorrecao)
        _PG.Execute("update atendimento set valor=@p2, id_medico=@p3, id_pessoa=@p4, matricula=@p5, dt_alteracao=coalesce(@p6, dt_alteracao), " &
                    "autorizacao_hospitalar=@p7, justificativa=@p8 where id_atendimento=@p1", False,
                    IdAtendimentoCorrecao, vnValor, Medico.Id, Pessoa.Id, Pessoa.Matricula, DataSQL(vsDataConsulta), IdAutorizacaoHospitalar, StrJustificativa)
        _PG.Execute("insert into historico (tabela, operacao, valor, observacao, usuario, data, hora, ip) values ('atendimento', 'A', @p1, @p2, @p3, current_date, current_time, @p4)", False,
                    CStr(IdAtendimentoCorrecao), "Correção: " & vsObservacao, _u.Login, _t.ObtemEnderecoIP())
        _PG.Execute("commit", False)
        Dim vbGravou As Boolean = _PG.RetornoExecute
        _PG.Desconectar()
        If vbGravou Then
            MsgBox("Correção do atendimento N. " & IdAtendimentoCorrecao & " registrada com sucesso.")
        Else
            MsgBox("Não foi possível gravar a correção: " & _PG.UltimoErro, MsgBoxStyle.Exclamation, "Correção do atendimento")
        End If
        Return vbGravou
    End Function

    ''' <summary>
    ''' Cancela (situacao 'C') o atendimento informado, ou com 0 o último gravado por este
    ''' objeto, depois de confirmado, e registra quem cancelou.
    ''' </summary>
    Public Function CancelarAtendimento(ByVal StrLogin As String, ByVal IdAtendimentoCancelar As Long) As Boolean
        If IdAtendimentoCancelar = 0 Then IdAtendimentoCancelar = IdAtendimento
        If IdAtendimentoCancelar = 0 Then
            MsgBox("Nenhum atendimento foi gravado para ser cancelado.")
            Return False
        End If
        If MsgBox("Confirma o cancelamento do atendimento N. " & IdAtendimentoCancelar & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Cancelamento de atendimento") = MsgBoxResult.No Then Return False

        If Not _PG.Conectar(True) Then Return False
        _PG.Execute("begin", False)
        _PG.Execute("update atendimento set situacao='C' where id_atendimento=@p1", False, IdAtendimentoCancelar)
        _PG.Execute("insert into historico (tabela, operacao, valor, observacao, usuario, data, hora, ip) values ('atendimento', 'C', @p1, 'Cancelamento do atendimento', @p2, current_date, current_time, @p3)", False,
                    CStr(IdAtendimentoCancelar), StrLogin, _t.ObtemEnderecoIP())
        _PG.Execute("commit", False)
        Dim vbGravou As Boolean = _PG.RetornoExecute
        _PG.Desconectar()
        If vbGravou Then
            MsgBox("Atendimento N. " & IdAtendimentoCancelar & " cancelado.")
        Else
            MsgBox("Não foi possível cancelar o atendimento: " & _PG.UltimoErro, MsgBoxStyle.Exclamation, "Cancelamento de atendimento")
        End If
        Return vbGravou
    End Function

    ' Serviços do grid (posições com serviço informado), com as parcelas do prestador e do
    ' contribuinte do próprio serviço, como no serviço principal
    Private Sub GravaServicosGrid(ByVal vnIdAtendimento As Long)
        Dim oServico As New ClsServico
        For i As Integer = 0 To IntServico.Length - 1
            If IntServico(i) <> 0 Then
                oServico.Carregar(IntServico(i), Nothing, 0D, "", Nothing, Nothing)
                _PG.Execute("insert into atendimento_servico (id_atendimento, id_servico, valor, valor_prestador, valor_contribuinte) values (@p1, @p2, @p3, @p4, @p5)", False,
                            vnIdAtendimento, IntServico(i), DecValor(i), oServico.ValorPrestador, oServico.ValorContribuinte)
            End If
        Next
    End Sub

    ' Valor dos serviços do grid (posições com serviço informado)
    Private Function ValorServicosGrid() As Decimal
        For i As Integer = 0 To IntServico.Length - 1
            If IntServico(i) <> 0 Then ValorServicosGrid += DecValor(i)
        Next
    End Function

    ' CURRENT_DATE (ou vazio) vira Nothing, para o banco usar a data dele; 'yyyy/MM/dd' vira a data
    Private Function DataSQL(ByVal vsData As String) As Object
        vsData = Replace(vsData & "", "'", "")
        If vsData = "" Or UCase(vsData) = "CURRENT_DATE" Then Return DBNull.Value
        Return CDate(vsData)
    End Function

#End Region

#Region "Impressão"

    ''' <summary>
    ''' Desenha o comprovante do atendimento a partir da consulta do ImprimirComprovante
    ''' (já posicionada na primeira linha; as demais linhas são os outros serviços).
    ''' </summary>
    Public Sub ImprimirRecibo(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal dr As Npgsql.NpgsqlDataReader, ByVal StrVersao As String)
        Dim fTitulo As New Font("Arial", 11, FontStyle.Bold)
        Dim fTexto As New Font("Arial", 9)
        Dim fRodape As New Font("Arial", 7)
        Dim x As Single = e.MarginBounds.Left
        Dim y As Single = e.MarginBounds.Top
        Dim vnLinha As Single = fTexto.GetHeight(e.Graphics) + 2

        ' 0 id_atendimento, 1 matricula, 2 nome_paciente, 3 nome_servico, 4 valor do atendimento,
        ' 5 id_juridica, 6 id_medico, 7 situacao, 8 valor do serviço, 9 dt_alteracao,
        ' 10 hr_alteracao, 11 login, 12 tipo_servico
        e.Graphics.DrawString(_e.Nome, fTitulo, Brushes.Black, x, y) : y += fTitulo.GetHeight(e.Graphics) + 2
        e.Graphics.DrawString("Comprovante de Atendimento N. " & dr(0).ToString, fTitulo, Brushes.Black, x, y) : y += fTitulo.GetHeight(e.Graphics) + 6
        e.Graphics.DrawString("Matrícula: " & dr(1).ToString, fTexto, Brushes.Black, x, y) : y += vnLinha
        e.Graphics.DrawString("Paciente: " & dr(2).ToString, fTexto, Brushes.Black, x, y) : y += vnLinha
        e.Graphics.DrawString("Prestador: " & dr(6).ToString & "   Tipo: " & dr(12).ToString & IIf(dr(7).ToString = "P", "   (PENDENTE)", ""), fTexto, Brushes.Black, x, y) : y += vnLinha + 4
        Dim vsValorTotal As String = FormatNumber(dr(4), 2, , TriState.True)
        Dim vsData As String = IIf(IsDBNull(dr(9)), "", Format(dr(9), "dd/MM/yyyy"))
        Dim vsHora As String = dr(10).ToString
        Dim vsLogin As String = dr(11).ToString
        ' o valor do serviço no meio da linha: o Mono imprime em pontos (1/72"), e a margem direita
        ' (MarginBounds.Right, em 1/100") cairia fora da página
        Do
            e.Graphics.DrawString(dr(3).ToString, fTexto, Brushes.Black, x, y)
            e.Graphics.DrawString("R$ " & FormatNumber(dr(8), 2, , TriState.True), fTexto, Brushes.Black, x + e.MarginBounds.Width \ 2, y)
            y += vnLinha
        Loop While dr.Read()
        y += 4
        e.Graphics.DrawString("Total: R$ " & vsValorTotal, fTitulo, Brushes.Black, x, y) : y += fTitulo.GetHeight(e.Graphics) + 4
        e.Graphics.DrawString("Data: " & vsData & "  Hora: " & vsHora & "  Usuário: " & vsLogin, fTexto, Brushes.Black, x, y) : y += vnLinha * 3
        e.Graphics.DrawString("______________________________________", fTexto, Brushes.Black, x, y) : y += vnLinha
        e.Graphics.DrawString("Assinatura do paciente", fTexto, Brushes.Black, x, y) : y += vnLinha * 2
        e.Graphics.DrawString(StrVersao, fRodape, Brushes.Black, x, y)
        e.HasMorePages = False
    End Sub

#End Region

End Class
