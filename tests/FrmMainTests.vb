''' <summary>
''' frmMain: o gráfico de atendimentos, o upload da planilha de fechamento e os itens dos menus.
''' </summary>
Public Class FrmMainTests

    ''' <summary>
    ''' Resets the database and globals, then creates a prestador and makes it the current
    ''' conveniado, so atendimentos and uploads in the tests are tied to this id.
    ''' </summary>
    Public Sub New()
        BancoTeste.Prepara()
        Main._s = New ClsSessao
        Main._t = New cTools
        Main._setup = New ClsSetup
        Main._util = New ClsUtil
        Main._u = New ClsUsuario With {.Login = "teste"}
        Dim IdPrestador As Integer = Valor("insert into prestador (nome) values ('Prestador Gráfico') returning id_prestador")
        Main.oMedicoConveniado = New ClsMedico(0) With {.Id = IdPrestador}
    End Sub

    <Fact>
    Public Sub GraficoContaOsAtendimentosPorDiaDoMes()
        Dim vdMes As Date = New Date(Date.Today.Year, Date.Today.Month, 1)
        ' Four atendimentos: two on the 1st of this month, one on the 2nd, one a month earlier, so
        ' only three fall in the current month.
        Valor("insert into atendimento (id_pessoa, id_medico, situacao, dt_alteracao) values (1, @p1, 'A', @p2), (1, @p1, 'A', @p2), (1, @p1, 'A', @p3), (1, @p1, 'A', @p4)",
              oMedicoConveniado.Id, vdMes, vdMes.AddDays(1), vdMes.AddMonths(-1))

        Using frm As New frmMain
            frm.MontaGraficoAtendimentos()
            Assert.Equal("3", frm.txtTotalAtendimentosGrafico.Text)
            ' One row per day with atendimentos: 2 for the 1st and 1 for the 2nd, summing to the
            ' total of 3.
            Assert.Equal({2, 1}, frm.dtGraficoAtendimentos.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("atendimentos"))).ToArray())

            ' Changing the selection must recompute the chart; index 1 is expected to cover the
            ' month holding the single earlier row, so the total becomes 1.
            frm.cmbMesGrafico.SelectedIndex = 1
            Assert.Equal("1", frm.txtTotalAtendimentosGrafico.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PlanilhaDeFechamentoFicaGuardadaParaOPrestador()
        ' The file name includes the prestador id, so it differs for each test instance.
        Dim StrArquivo As String = IO.Path.Combine(IO.Path.GetTempPath(), "fechamento" & oMedicoConveniado.Id & ".csv")
        IO.File.WriteAllText(StrArquivo, "servico;valor" & vbLf & "consulta;100")

        Using frm As New frmMain
            Assert.True(frm.GravaPlanilhaFechamento(StrArquivo))
        End Using
        ' The upload row stores only the file name, without the temp path, under the prestador and
        ' the form's upload type constant.
        Assert.Equal(IO.Path.GetFileName(StrArquivo), Valor("select arquivo from upload where id_prestador=@p1 and id_tipo_upload=@p2", oMedicoConveniado.Id, frmMain.IdTipoUploadPlanilhaFechamento))
    End Sub

    ''' <summary>Usuário de um prestador novo (modo 2, digitação off-line liberada), logado como no início do programa.</summary>
    Private Function LoginDePrestador() As Integer
        ' "fm" plus 12 hex characters of a new GUID gives a login unique to this call.
        Dim vsLogin As String = "fm" & Guid.NewGuid().ToString("N").Substring(0, 12)
        Dim IdPrestador As Integer = Valor("insert into prestador (nome, modo, libera_digitacao_offline) values ('Prestador Menu', 2, 'S') returning id_prestador")
        Valor("insert into usuario (login, senha, nome, perfil, id_prestador) values (@p1, 'x9', 'Prestador Menu', 'O', @p2)", vsLogin, IdPrestador)
        Using frm As New frmLogin
            ' Logging in through frmLogin fills the globals as at program start, which the menu
            ' tests below depend on.
            Assert.True(frm.ValidaLogin(vsLogin, "x9"))
        End Using
        Return IdPrestador
    End Function

    ''' <summary>Roda uma rotina de Opções › Ajustes especiais como usuário de suporte; as respostas começam pelo código da rotina.</summary>
    Private Sub ExecutaAjuste(ByVal ParamArray vetRespostas() As Object)
        ' Set before frmMain is constructed, so the form starts with a support user.
        Main._u = New ClsUsuario With {.Login = "suporte", .vbUsuarioSuporte = True}
        ' The answers are handed to Dialogos in order, and the form is disposed before they are
        ' released.
        Using New Dialogos(vetRespostas)
            Using frm As New frmMain
                frm.AjustesEspeciaisToolStripMenuItem.PerformClick()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub AjusteDeProventosPorMatriculaImportaSoAMatricula()
        Main._w = New ClsWorkstation With {.IP = "127.0.0.1"}
        Main.StrConection_NPG_Transp = Environment.GetEnvironmentVariable("SOLSALIA_TESTE_TRANSP")
        Dim vsMatricula As String = CStr(New Random().Next(10000000, 99999999))
        ' The second matricula is the first with "1" appended, so a prefix match would also reach
        ' it.
        Valor("insert into pessoas (matricula, nome, situacao, id_tipo_usuario) values (@p1, 'TITULAR A', 'A', 2), (@p1 || '1', 'TITULAR B', 'A', 2)", vsMatricula)
        Using cn As New NpgsqlConnection(Main.StrConection_NPG_Transp)
            cn.Open()
            ' Paychecks in the transp database: 1500 for the matricula and 900 for the one with
            ' the extra digit.
            Dim cmd As New NpgsqlCommand("insert into portaldoservidor.contracheques (matr_externa, ano_ref, mes_ref_item, id_contrato_rh, id_simulacao, descr_simulacao, tipo_pgto_item, cod_rubrica, vl_pgto) " &
                                         "values (@p1, @p2, 1, 7, 1, 'MENSAL', 1, 1, 1500), (@p1 || '1', @p2, 1, 8, 1, 'MENSAL', 1, 1, 900)", cn)
            cmd.Parameters.AddWithValue("p1", vsMatricula)
            cmd.Parameters.AddWithValue("p2", Today.Year)
            cmd.ExecuteNonQuery()
        End Using

        ' Answers: the routine code joined with the matricula, Yes to confirm, then the month as
        ' "01/" plus the current year.
        ExecutaAjuste("atualizaproventosmatricula" & vsMatricula, DialogResult.Yes, "01/" & Today.Year)
        ' Only the exact matricula gets its 1500 for month 1; the longer one gets no row, so its
        ' 900 was not imported.
        Assert.Equal(1500D, CDec(Valor("select sum(valor) from pessoas_proventos where matricula=@p1 and ano=@p2 and mes=1", vsMatricula, Today.Year)))
        Assert.Equal(0L, Valor("select count(*) from pessoas_proventos where matricula=@p1", vsMatricula & "1"))
    End Sub

    <Fact>
    Public Sub AjusteDeFisioterapiasLevaAAutorizacaoDaPropriaPessoa()
        ' a sessão de quem tem autorização em aberto leva a dela; a seguinte, de quem não tem, nenhuma
        Dim IdComAutorizacao As Integer = Valor("insert into pessoas (matricula, nome) values ('71', 'COM AUTORIZACAO') returning id_pessoa")
        Dim IdSemAutorizacao As Integer = Valor("insert into pessoas (matricula, nome) values ('72', 'SEM AUTORIZACAO') returning id_pessoa")
        Dim IdAutorizacao As Integer = Valor("insert into atendimento_autorizacao (id_pessoa, sessoes_autorizadas, sessoes_realizadas) values (@p1, 10, 2) returning id_atendimento_autorizacao", IdComAutorizacao)
        ' The two sessions share id_medicos, login, ip and dt_alteracao, and differ only in
        ' requisitante, matricula, date and hour.
        Valor("insert into fisioterapia_sessoes (id_medicos, id_requisitante, matricula, dt_realizada, hr_realizada, login, ip, dt_alteracao) " &
              "values (453, @p1, '71', '2021-05-20', '10:00', 'fisio', '10.0.0.1', '2021-06-02'), (453, @p2, '72', '2021-05-21', '11:00', 'fisio', '10.0.0.1', '2021-06-02')", IdComAutorizacao, IdSemAutorizacao)
        ExecutaAjuste("r08062021")
        ' The first session's atendimento takes the open autorizacao's id; the other gets 0, not
        ' the first person's id.
        Assert.Equal(IdAutorizacao, CInt(Valor("select autorizacao from atendimento where id_pessoa=@p1", IdComAutorizacao)))
        Assert.Equal(0, CInt(Valor("select autorizacao from atendimento where id_pessoa=@p1", IdSemAutorizacao)))
    End Sub

    <Fact>
    Public Sub AjusteDeConsultasAntigasSoTiraServicoDaConsultaQueNaoFecha()
        ' 30 = 10 + 20 fecha; 10 <> 10 + 10 tem um serviço a mais
        Dim IdFecha As Integer = Valor("insert into atendimento (solsalia, valor) values (10, 30) returning id_atendimento")
        Dim IdSobra As Integer = Valor("insert into atendimento (solsalia, valor) values (10, 10) returning id_atendimento")
        ' Services of 10 and 20 for the first atendimento, 10 and 10 for the second.
        Valor("insert into atendimento_servico (id_atendimento, valor) values (@p1, 10), (@p1, 20), (@p2, 10), (@p2, 10)", IdFecha, IdSobra)
        ExecutaAjuste("atualizaconsultasantigas")
        ' Counts joined in id order: the first keeps both services, the second loses one.
        Assert.Equal("2|1", Valor("select string_agg(n::text, '|' order by id_atendimento) from (select id_atendimento, count(*) n from atendimento_servico where id_atendimento in (@p1, @p2) group by 1) c", IdFecha, IdSobra))
    End Sub

    <Fact>
    Public Sub ExportacaoParaOGEDSegueDepoisDeUmaFalha()
        ' um documento antigo, sem data de alteração, não se exporta; o operador segue e o seguinte fica exportado
        Dim IdFalha As Integer = Valor("insert into pessoa_documentos (id_pessoa, img_rg, login, ip) values (1, '\x01', 'cad', '10.0.0.1') returning id_pessoa_documentos")
        Dim IdCerto As Integer = Valor("insert into pessoa_documentos (id_pessoa, img_rg, login, ip, dt_alteracao, hr_alteracao) values (1, '\x01', 'cad', '10.0.0.1', current_date, '10:00') returning id_pessoa_documentos")
        ExecutaAjuste("convertedocumentopessoa")
        Assert.Equal("10.0.0.1|0", Valor("select string_agg(ip, '|' order by id_pessoa_documentos) from pessoa_documentos where id_pessoa_documentos in (@p1, @p2)", IdFalha, IdCerto))
        ' a imagem da leitora que não se baixa falha; a foto em branco, que não se baixa, fica marcada
        Dim IdSemImagem As Integer = Valor("insert into prestador (nome, imagem_leitor, ip) values ('Leitora A', 'semimagem.jpg', '10.0.0.1') returning id_prestador")
        Dim IdFotoBranca As Integer = Valor("insert into prestador (nome, imagem_leitor, ip) values ('Leitora B', 'fotobranca.jpg', '10.0.0.1') returning id_prestador")
        ' The same ip check for the two leitoras: the failing one keeps its ip, the other is
        ' marked '0'.
        ExecutaAjuste("converteLeitoraBiometrica")
        Assert.Equal("10.0.0.1|0", Valor("select string_agg(ip, '|' order by id_prestador) from prestador where id_prestador in (@p1, @p2)", IdSemImagem, IdFotoBranca))
    End Sub

    <Fact>
    Public Sub AutorizacaoRemotaRecusadaLiberaAConexao()
        ' A pending remote autorizacao dated 10 days ago for this prestador, older than the 5-day
        ' limit in the expected message.
        Dim IdAutorizacao As Integer = Valor("insert into atendimento_autorizacao (data, id_prestador, situacao, tipo) values (current_date - 10, @p1, 'P', 'R') returning id_atendimento_autorizacao", oMedicoConveniado.Id)
        Using frm As New frmMain, frmAtendimento As New FormAtendimento
            frm.frmAtendimento = frmAtendimento
            frmAtendimento._Pessoa.Id = 1
            ' PerformClick fires only on an enabled item, so the menu is enabled by hand after
            ' wiring the atendimento form with a person id.
            frm.AutorizaçãoRemotaToolStripMenuItem.Enabled = True
            ' The autorizacao id is the typed answer; the second message shown must mention the
            ' 5-day limit.
            Using dlg As New Dialogos(CStr(IdAutorizacao))
                frm.AutorizaçãoRemotaToolStripMenuItem.PerformClick()
                Assert.Contains("anterior a 5 dias", dlg.Mensagens(1))
            End Using
        End Using
        ' After the refusal the private cnPrincipal of _PG must be Nothing, so no connection is
        ' left held.
        Assert.Null(GetType(ClsBancoNPG).GetField("cnPrincipal", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(_PG))
    End Sub

    <Fact>
    Public Sub MensagensLevaOPrestadorDoUsuario()
        Dim IdPrestador As Integer = LoginDePrestador()
        Using frm As New frmMain
            ' The address opened for messages must carry form_id_medico as the Base64 of the
            ' prestador id in UTF-8, followed by &; for id 42 that is "NDI=".
            Dim vsEndereco As String = EnderecoAberto(Sub() frm.ToolStripMenuItem3.PerformClick())
            Assert.Contains("form_id_medico=" & Convert.ToBase64String(Text.Encoding.UTF8.GetBytes(CStr(IdPrestador))) & "&", vsEndereco)
        End Using
    End Sub

    <Fact>
    Public Sub MarcacaoOffLineComAtendimentoAindaFechado()
        LoginDePrestador()
        Using frm As New frmMain
            frm.Show()
            ' o Atendimento abre com o alerta da documentação do prestador; depois vem a justificativa
            Using New Dialogos(DialogResult.OK, "paciente sem leitor na visita")
                frm.MarcaçãoOFFLineToolStripMenuItem.PerformClick()
            End Using
            ' The atendimento must be visible, with the justification kept and Gravar enabled.
            Assert.True(frm.frmAtendimento.Visible)
            Assert.Equal("paciente sem leitor na visita", frm.frmAtendimento.vsJustificativa)
            Assert.True(frm.frmAtendimento.BtnGravar.Enabled)
        End Using
        ' Offline and RPJ modes are globals; they are turned off here so later tests do not start
        ' in them.
        Main.vbModoOFFLine = False
        Main.vbModoRPJ = False
    End Sub

    <Fact>
    Public Sub PoolDeConexaoValeParaAsConexoesDoPG()
        ' com o pool, a conexão devolvida volta na próxima (o mesmo processo do servidor); sem ele, cada uma é nova
        Dim fnProcesso As Func(Of Object) = Function() _PG.DsQuery("select pg_backend_pid()").Tables(0).Rows(0)(0)
        ' fnProcesso returns the server backend pid of the connection each query used.
        Using frm As New frmMain
            ' The first click turns the pool off, giving a new server process per query; the
            ' second turns it on, so two queries reuse the same one.
            frm.PoolDeConexãoToolStripMenuItem.PerformClick()
            Assert.NotEqual(fnProcesso(), fnProcesso())
            frm.PoolDeConexãoToolStripMenuItem.PerformClick()
            Assert.Equal(fnProcesso(), fnProcesso())
        End Using
    End Sub

End Class
