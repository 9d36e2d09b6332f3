''' <summary>
''' Drives FormAtendimento as a user would, against a test database. Each test creates its own
''' provider and patient, opens the form, sets controls or clicks buttons, then checks the rows
''' written and the form's state. Message boxes, input boxes and file dialogs raised along the way
''' are answered by Dialogos, whose queued answers must follow the order in which the form asks.
''' Unico and random service ids keep each test's rows apart, and every test disposes the form in
''' Finally.
''' </summary>
Public Class FormAtendimentoTests

    Private Shared Function Unico() As String
        ' Keeps the last ten decimal digits of the clock ticks, giving at most ten characters used
        ' for matriculas, logins and names. Two calls within the same tick return the same text.
        Return (DateTime.Now.Ticks Mod 10000000000L).ToString
    End Function

    ''' <summary>Prestador de teste (com um usuário seu) e os globais que o formulário lê.</summary>
    Private Shared Function PreparaPrestador(ByVal vnModo As Integer, ByVal vsUsaGrid As String, ByVal vsLiberaCorrecoes As String) As Integer
        ' The Main globals are replaced on every call so that state left by an earlier test or
        ' form does not carry over into the form opened next.
        BancoTeste.Prepara()
        Main._s = New ClsSessao
        Main._t = New cTools
        Main._setup = New ClsSetup
        Main._util = New ClsUtil
        Main._w = New ClsWorkstation
        Dim IdPrestador As Integer = CInt(BancoTeste.Valor("INSERT INTO prestador (nome, modo, usa_grid, libera_correcoes) VALUES (@p1, @p2, @p3, @p4) RETURNING id_prestador",
                                                            "PRESTADOR " & Unico(), vnModo, vsUsaGrid, vsLiberaCorrecoes))
        ' The user row links a login to the new provider. Main._u is then set directly as a
        ' validated provider user, so the tests skip any login step.
        BancoTeste.Valor("INSERT INTO usuario (login, senha, nome, perfil, id_prestador) VALUES (@p1, 'gerente', 'Usuario Teste', 'O', @p2)", "u" & Unico(), IdPrestador)
        Main._u = New ClsUsuario With {.Login = "teste", .IdPrestador = IdPrestador, .vbUsuarioPrestador = True, .vbUsuarioValidado = True}
        Main.IdGlo_Medico = IdPrestador
        Main.vnGlo_ModoAtual = vnModo
        ' ClsMedico is built after the insert so that it loads the new provider's modo and
        ' usa_grid.
        Main.oMedicoConveniado = New ClsMedico(IdPrestador)
        ' a consulta médica (serviço 1) é o serviço principal do modo 2
        BancoTeste.Valor("INSERT INTO servico (id_servico, descricao) SELECT 1, 'CONSULTA MEDICA' WHERE NOT EXISTS (SELECT 1 FROM servico WHERE id_servico=1)")
        Return IdPrestador
    End Function

    ''' <summary>Titular com senha do ano corrente e recadastramento em dia.</summary>
    Private Shared Function NovaPessoa(ByVal vsMatricula As String) As Integer
        ' The password is '1234', and senha_data and dt_recadastramento are today, giving a holder
        ' the tests can identify by password.
        Return CInt(BancoTeste.Valor("INSERT INTO pessoas (matricula, nome, dt_nascimento, situacao, id_tipo_usuario, senha, senha_data, solsalia_senha, dt_recadastramento, num_celular)" &
                                     " VALUES (@p1, @p2, '1980-05-10', 'A', 2, '1234', current_date, 'S', current_date, '') RETURNING id_pessoa", vsMatricula, "PACIENTE " & vsMatricula))
    End Function

    Private Shared Function AbreFormulario() As FormAtendimento
        Dim f As New FormAtendimento
        ' Any message box raised while the form loads is answered. DoEvents lets pending messages,
        ' including the Dialogos timer ticks, run before the form is returned.
        Using New Dialogos()
            f.Show()
            Application.DoEvents()
        End Using
        Return f
    End Function

    <Fact>
    Public Sub Matricula_e_senha_gravam_o_atendimento()
        Dim IdPrestador As Integer = PreparaPrestador(2, "N", "N")
        Dim vsMatricula As String = Unico()
        Dim IdPessoa As Integer = NovaPessoa(vsMatricula)
        Dim f As FormAtendimento = AbreFormulario()
        Try
            ' nada gravado ainda: nada a cancelar
            Using dlg As New Dialogos()
                ' Before anything is saved, cancelling must only warn that there is nothing to
                ' cancel.
                f.BtnExcluir.PerformClick()
                Assert.Contains("Nenhum atendimento foi gravado para ser cancelado.", dlg.Mensagens)
            End Using
            f.CmbMatricula.Text = vsMatricula
            Using New Dialogos()
                ' PesquisaMatricula is expected to find the person by the combo text, load it into
                ' f._Pessoa and show the password group.
                Assert.True(f.PesquisaMatricula())
            End Using
            Assert.Equal(IdPessoa, f._Pessoa.Id)
            Assert.True(f.grpSenha.Visible)

            ' senha errada não identifica
            f.mskSenha.Text = "9999"
            Using dlg As New Dialogos()
                f.btnValidaSenha.PerformClick()
                Assert.Contains("Senha informada não confere !", dlg.Mensagens)
            End Using
            ' The wrong password must leave no atendimento row for this person.
            Assert.Equal(0L, CLng(BancoTeste.Valor("SELECT count(*) FROM atendimento WHERE id_pessoa=@p1", IdPessoa)))

            ' no modo 2 a senha certa grava direto: mensagem de sucesso e as cópias (0) do comprovante
            f.grpSenha.Visible = True
            f.mskSenha.Text = "1234"
            ' Five "0" answers are queued for the copy-count input boxes. Any left unused stay in
            ' the queue and are dropped when the Dialogos is disposed.
            Using New Dialogos("0", "0", "0", "0", "0")
                f.btnValidaSenha.PerformClick()
            End Using
            ' Exactly one attendance must exist for this person and provider with service 1, the
            ' consultation set up as modo 2's main service.
            Assert.Equal(1L, CLng(BancoTeste.Valor("SELECT count(*) FROM atendimento a INNER JOIN atendimento_servico s USING (id_atendimento)" &
                                                   " WHERE a.id_pessoa=@p1 and a.id_medico=@p2 and s.id_servico=1", IdPessoa, IdPrestador)))
            ' e o formulário volta a um novo atendimento
            Assert.Equal(0, f._Pessoa.Id)
            Assert.False(f.BtnGravar.Enabled)
            ' o cancelar depois da gravação cancela o atendimento gravado
            Dim IdAtendimento As Integer = CInt(BancoTeste.Valor("SELECT id_atendimento FROM atendimento WHERE id_pessoa=@p1", IdPessoa))
            Using dlg As New Dialogos(DialogResult.Yes)
                f.BtnExcluir.PerformClick()
                Assert.Contains("Confirma o cancelamento do atendimento N. " & IdAtendimento & " ?", dlg.Mensagens)
            End Using
            Assert.Equal("C", CStr(BancoTeste.Valor("SELECT situacao FROM atendimento WHERE id_atendimento=@p1", IdAtendimento)))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Servicos_pesquisados_somam_no_total()
        ' Modo 3 with usa_grid 'S': the chosen services go into the grid, whose sum is shown in
        ' mskTotal.
        Dim IdPrestador As Integer = PreparaPrestador(3, "S", "N")
        Dim vsCodigo As String = "C" & Unico()
        Dim IdServico1 As Integer = New Random().Next(900000, 999999999)
        ' The second service takes the next id, so both ids come from the range above 900000.
        Dim IdServico2 As Integer = IdServico1 + 1
        ' Reversing the code makes both descriptions unique per test. The first service alone has
        ' vsCodigo as cbhpm_capitulo, so the code search is expected to find it there.
        BancoTeste.Valor("INSERT INTO servico (id_servico, descricao, cbhpm_capitulo, valor) VALUES (@p1, @p2, @p3, 35.50), (@p4, @p5, null, 20)",
                         IdServico1, "HEMOGRAMA " & StrReverse(vsCodigo), vsCodigo, IdServico2, "GLICOSE " & StrReverse(vsCodigo))
        BancoTeste.Valor("INSERT INTO prestador_servicos (id_prestador, id_servico) VALUES (@p1, @p2), (@p1, @p3)", IdPrestador, IdServico1, IdServico2)
        Dim f As FormAtendimento = AbreFormulario()
        Try
            ' pelo código CBHPM
            f.TxtServico.Text = vsCodigo
            f.PesquisaServico()
            Assert.Equal("HEMOGRAMA " & StrReverse(vsCodigo), f.TxtServico.Text)
            f.InserirItemGrid()
            ' pela descrição
            f.TxtServico.Text = "glicose " & StrReverse(vsCodigo)
            f.PesquisaServico()
            f.InserirItemGrid()
            ' The two inserted items give 35.50 + 20 = 55.5.
            Assert.Equal(55.5D, CDec(f.mskTotal.Text))
            ' serviço sem valor não entra
            f.TxtServico.Text = ""
            Using dlg As New Dialogos()
                ' With the search text empty, no item is found; the message must appear and the
                ' total stays at 55.5.
                f.InserirItemGrid()
                Assert.Contains("Código do item não localizado.", dlg.Mensagens)
            End Using
            Assert.Equal(55.5D, CDec(f.mskTotal.Text))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Correcao_e_cancelamento_do_atendimento()
        ' The provider is created with libera_correcoes 'S', the setting the correction and
        ' cancellation below run under.
        Dim IdPrestador As Integer = PreparaPrestador(2, "N", "S")
        Dim vsMatricula As String = Unico()
        Dim IdPessoa As Integer = NovaPessoa(vsMatricula)
        ' The attendance is inserted directly, with service 1 at 0 and an exam at 30, so the
        ' correction starts from a saved record.
        Dim IdAtendimento As Integer = CInt(BancoTeste.Valor("INSERT INTO atendimento (id_pessoa, matricula, id_medico, tipo_servico, situacao, valor, dt_alteracao, hr_alteracao, login)" &
                                                             " VALUES (@p1, @p2, @p3, 'CM', 'A', 0, current_date, '10:00', 'teste') RETURNING id_atendimento", IdPessoa, vsMatricula, IdPrestador))
        Dim IdExame As Integer = New Random().Next(900000, 999999999)
        BancoTeste.Valor("INSERT INTO servico (id_servico, descricao, valor) VALUES (@p1, 'EXAME DA CORRECAO', 30)", IdExame)
        BancoTeste.Valor("INSERT INTO atendimento_servico (id_atendimento, id_servico, valor) VALUES (@p1, 1, 0), (@p1, @p2, 30)", IdAtendimento, IdExame)
        Dim f As FormAtendimento = AbreFormulario()
        Try
            ' The attendance id answers the input box raised by the correction handler, which is
            ' called directly with no sender.
            Using New Dialogos(IdAtendimento.ToString)
                f.BtnCorrigir_Click(Nothing, EventArgs.Empty)
            End Using
            Assert.Equal(IdPessoa, f._Pessoa.Id)
            ' a consulta no combo, o exame na grade
            Assert.Equal(0, f.cmbProcedimento.SelectedIndex)
            Assert.Equal(30D, CDec(f.mskTotal.Text))
            f.mskValor.Text = "150"
            ' The queued texts answer, in order, the input boxes raised while saving the
            ' correction.
            Using New Dialogos("Valor da consulta corrigido", "0", "0", "0")
                f.BtnGravar.PerformClick()
            End Using
            ' The consultation becomes 150 and the exam stays 30, so the services sum to 180.
            Assert.Equal(180D, CDec(BancoTeste.Valor("SELECT sum(valor) FROM atendimento_servico WHERE id_atendimento=@p1", IdAtendimento)))

            Using New Dialogos(IdAtendimento.ToString)
                f.BtnCorrigir_Click(Nothing, EventArgs.Empty)
            End Using
            ' Yes confirms the cancellation and OK closes the message that follows.
            Using New Dialogos(DialogResult.Yes, DialogResult.OK)
                f.BtnExcluir.PerformClick()
            End Using
            Assert.Equal("C", CStr(BancoTeste.Valor("SELECT situacao FROM atendimento WHERE id_atendimento=@p1", IdAtendimento)))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Guia_hospitalar_grava_a_visita_pelos_dias_uma_vez()
        ' A modo 1 provider gets usa_autorizacao_hospitalar 'S' after creation. ClsMedico and
        ' _setup are therefore loaded again so that they see the update.
        Dim IdPrestador As Integer = PreparaPrestador(1, "S", "N")
        BancoTeste.Valor("UPDATE prestador SET usa_autorizacao_hospitalar='S' WHERE id_prestador=@p1", IdPrestador)
        Main.oMedicoConveniado = New ClsMedico(IdPrestador)
        Main._setup.Carregar()
        Dim vsMatricula As String = Unico()
        Dim IdPessoa As Integer = NovaPessoa(vsMatricula)
        ' An active hospital record with a visit value of 50.75, dated ten days ago.
        BancoTeste.Valor("INSERT INTO hospitalar (id_pessoa, situacao, visita_hospitalar, valor_visita, dt_alteracao) VALUES (@p1, 'A', 'S', 50.75, current_date - 10)", IdPessoa)
        Dim IdDespesa As Integer = New Random().Next(900000, 999999999)
        ' The per-test cbhpm_capitulo lets the code search below find this daily-rate service.
        BancoTeste.Valor("INSERT INTO servico (id_servico, descricao, cbhpm_capitulo, valor, teto_atendimentos) VALUES (@p1, 'DIARIAS', @p2, 100, 1)", IdDespesa, "D" & vsMatricula)
        BancoTeste.Valor("INSERT INTO prestador_servicos (id_prestador, id_servico) VALUES (@p1, @p2)", IdPrestador, IdDespesa)
        Dim f As FormAtendimento = AbreFormulario()
        Try
            f.CmbMatricula.Text = vsMatricula
            Using New Dialogos()
                f.PesquisaMatricula()
                f.BtnAutorizacao.PerformClick()
            End Using
            ' Admission three days ago and discharge today make four days counting both ends, so 4
            ' × 50.75 = 203.
            f.DatBaixa.Value = Date.Today.AddDays(-3)
            f.DatAlta.Value = Date.Today
            f.TxtServico.Text = "D" & vsMatricula
            f.PesquisaServico()
            f.InserirItemGrid()
            ' a primeira gravação para no "UpLoad agora ?" (Sim); a segunda grava sem o anexo (Não)
            Using New Dialogos(DialogResult.Yes)
                f.BtnGravar.PerformClick()
            End Using
            ' No declines the upload, OK closes the next message, and "0" answers the copy count.
            Using New Dialogos(DialogResult.No, DialogResult.OK, "0")
                f.BtnGravar.PerformClick()
            End Using
            ' 4 dias da diária de 50,75 (os centavos também contam)
            Assert.Equal(203D, CDec(BancoTeste.Valor("SELECT valor_visita_hospitalar FROM atendimento WHERE id_pessoa=@p1", IdPessoa)))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Estrela_da_avaliacao_abre_a_pagina_do_prestador()
        Dim IdPrestador As Integer = PreparaPrestador(2, "N", "N")
        Dim f As FormAtendimento = AbreFormulario()
        Try
            ' The expected address carries the provider id as UTF-8 bytes in Base64, followed by
            ' "&".
            Dim vsId As String = "https://sistema.example/php/viewAtendimentoAvaliaçoes.php?id=" & Convert.ToBase64String(Text.Encoding.UTF8.GetBytes(CStr(IdPrestador))) & "&"
            ' Both the first empty star and the fifth full star must open the same page. Dispara
            ' raises the control's OnClick, and EnderecoAberto returns the address opened
            ' meanwhile.
            For Each oEstrela As PictureBox In {f.PicEstrelaVazia1, f.PicEstrelaCheia5}
                Assert.Contains(vsId, EnderecoAberto(Sub() Dispara(oEstrela, "OnClick", EventArgs.Empty)))
            Next
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Relatorio_de_fisioterapia_escreve_as_sessoes()
        Dim IdPrestador As Integer = PreparaPrestador(2, "N", "N")
        Dim vsMatricula As String = Unico()
        Dim IdPessoa As Integer = NovaPessoa(vsMatricula)
        ' Two sessions are in March 2024 and one in April. The filter passed below covers only
        ' March, so 10:00 must be absent from the report.
        BancoTeste.Valor("INSERT INTO fisioterapia_sessoes (id_medicos, id_requisitante, matricula, dt_realizada, hr_realizada, login, dt_alteracao)" &
                         " VALUES (@p1, @p2, @p3, '2024-03-04', '08:30', 'fisio1', '2024-03-04'), (@p1, @p2, @p3, '2024-03-06', '09:15', 'fisio1', '2024-03-06')," &
                         " (@p1, @p2, @p3, '2024-04-01', '10:00', 'fisio1', '2024-04-01')", IdPrestador, IdPessoa, vsMatricula)
        ' The form is not shown, since the report method is called directly with its filter and
        ' period.
        Dim f As New FormAtendimento
        Try
            Assert.True(f.RelatorioFisioterapiasRealizadasPaciente(IdPessoa, IdPrestador, "FISIO", vsMatricula,
                        " fisioterapia_sessoes.dt_alteracao >='2024/03/01' and fisioterapia_sessoes.dt_alteracao <= '2024/03/31'", "01/03/2024-31/03/2024"))
            ' The report is read from FisioterapiaPaciente.htm in the temp folder, where the
            ' method is expected to write it.
            Dim html As String = IO.File.ReadAllText(IO.Path.GetTempPath & "FisioterapiaPaciente.htm")
            Assert.Contains("PACIENTE " & vsMatricula, html)
            Assert.Contains("08:30", html)
            Assert.Contains("09:15", html)
            Assert.DoesNotContain("10:00", html)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Cinco_digitais_ilegiveis_marcam_as_biometrias_invalidas()
        PreparaPrestador(2, "N", "N")
        Dim vsMatricula As String = Unico()
        Dim IdPessoa As Integer = NovaPessoa(vsMatricula)
        Dim f As FormAtendimento = AbreFormulario()
        Try
            f.CmbMatricula.Text = vsMatricula
            Using New Dialogos()
                f.PesquisaMatricula()
            End Using
            ' cinco leituras ilegíveis (imagem de 2x2 pontos); ao fim, nem QR code nem SMS
            Dim miLeitura As Reflection.MethodInfo = GetType(FormAtendimento).GetMethod("AxGrFingerXCtrl1_ImageAcquired", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            ' The two No answers decline the offers that follow the fifth failed read.
            Using New Dialogos(DialogResult.No, DialogResult.No)
                For i As Integer = 1 To 5
                    miLeitura.Invoke(f, {Nothing, New AxGrFingerXLib._IGrFingerXCtrlEvents_ImageAcquiredEvent("", New Byte(3) {}, 2, 2, 500)})
                Next
            End Using
            ' After five failed reads, biometrias_invalidas must hold today's date. The date is
            ' compared as Object against the value the query returns.
            Assert.Equal(Of Object)(Date.Today, BancoTeste.Valor("SELECT biometrias_invalidas FROM pessoas WHERE id_pessoa=@p1", IdPessoa))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Periodo_da_fisioterapia_mal_digitado_e_data_invalida()
        Dim IdPrestador As Integer = PreparaPrestador(2, "N", "N")
        Dim f As New FormAtendimento
        Try
            ' dia e mês de um dígito, ou o traço sem a data final
            For Each vsPeriodo As String In {"1/3/2024-31/3/2024", "01/03/2024-"}
                ' Each period answers the input box, and both must be rejected with the "Data
                ' inválida " message.
                Using dlg As New Dialogos(vsPeriodo)
                    Assert.False(f.RelatorioFisioterapiasRealizadasPaciente(0, IdPrestador, "FISIO", "", "", ""))
                    Assert.Contains("Data inválida ", dlg.Mensagens)
                End Using
            Next
            ' o intervalo dd/mm/aaaa-dd/mm/aaaa continua aceito
            Using dlg As New Dialogos("01/03/2024-31/03/2024")
                ' The well-formed range passes validation and reaches the query, which finds no
                ' session for person 0.
                f.RelatorioFisioterapiasRealizadasPaciente(0, IdPrestador, "FISIO", "", "", "")
                Assert.Contains("Nenhuma sessão de fisioterapia localizada no período 01/03/2024-31/03/2024.", dlg.Mensagens)
            End Using
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Importacao_de_despesas_le_e_fecha_so_o_arquivo_escolhido()
        PreparaPrestador(1, "S", "N")
        Dim IdDespesa As Integer = New Random().Next(900000, 999999999)
        ' cbhpm_capitulo is the id as text, so the code written in the file matches this service.
        BancoTeste.Valor("INSERT INTO servico (id_servico, descricao, cbhpm_capitulo, valor) VALUES (@p1, 'GAZE', @p2, 12)", IdDespesa, IdDespesa.ToString)
        Dim vsArquivo As String = IO.Path.Combine(IO.Path.GetTempPath, "despesas" & Unico() & ".txt")
        ' modo 1: cabeçalho, um item e uma linha sem código, que encerra a leitura
        IO.File.WriteAllLines(vsArquivo, {"codigo;descricao", IdDespesa & ";GAZE", ";"})
        Dim f As FormAtendimento = AbreFormulario()
        Try
            ' The path answers the file dialog. Dialogos types it into the editable combo and
            ' clicks the accept button.
            Using New Dialogos(vsArquivo)
                Dispara(f.BtnImportarDespesas, "OnClick", EventArgs.Empty)
            End Using
            Assert.Equal(12D, CDec(f.mskTotal.Text))
            ' o arquivo foi fechado: pode ser regravado
            IO.File.WriteAllLines(vsArquivo, {"", IdDespesa.ToString})
            ' o diálogo cancelado não importa de novo o arquivo anterior
            Using New Dialogos(DialogResult.Cancel)
                Dispara(f.BtnImportarDespesas, "OnClick", EventArgs.Empty)
            End Using
            Assert.Equal(12D, CDec(f.mskTotal.Text))
            ' modo 3 (um código CBHPM por linha): a linha 1 vazia encerra, e o arquivo também é fechado
            Main.oMedicoConveniado.Modo = 3
            Using dlg As New Dialogos(vsArquivo)
                Dispara(f.BtnImportarDespesas, "OnClick", EventArgs.Empty)
                Assert.Contains("Linha 1 está vazia. Processamento Encerrado.", dlg.Mensagens)
            End Using
            ' Rewriting the file again shows that the modo 3 path also released it.
            IO.File.WriteAllLines(vsArquivo, {IdDespesa.ToString})
            ' nos outros modos a importação não existe: só o aviso
            Main.oMedicoConveniado.Modo = 5
            ' OK answers the notice, and the path is queued in case a file dialog opens anyway.
            ' The total must stay at 12.
            Using New Dialogos(DialogResult.OK, vsArquivo)
                Dispara(f.BtnImportarDespesas, "OnClick", EventArgs.Empty)
            End Using
            Assert.Equal(12D, CDec(f.mskTotal.Text))
        Finally
            f.Dispose()
            ' The temporary file is deleted even when an assertion fails.
            IO.File.Delete(vsArquivo)
        End Try
    End Sub

End Class
