Imports System.Reflection

''' <summary>
''' As telas que os menus abrem: balcão, relatórios do prestador e do cadastro, upload de documentos.
''' </summary>
Public Class TelasTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so the database is reset by BancoTeste.Prepara
    ''' before every test. The Main globals the screens read (tools, logged user "teste",
    ''' workstation) are also filled in first, because the forms under test are created without any
    ''' of them being passed in.
    ''' </summary>
    Public Sub New()
        BancoTeste.Prepara()
        Main._t = New cTools
        Main._u = New ClsUsuario With {.Login = "teste"}
        Main._w = New ClsWorkstation With {.Nome = "estacao", .IP = "127.0.0.1"}
    End Sub

    Private Function NovoPrestador() As Integer
        ' The screens receive no provider id, so the new provider is also made the current one in
        ' Main.oMedicoConveniado. That lets the forms below find this provider's rows.
        Dim IdPrestador As Integer = Valor("insert into prestador (nome, tipo_pessoa) values ('Clínica Tela', 'F') returning id_prestador")
        Main.oMedicoConveniado = New ClsMedico(0) With {.Id = IdPrestador, .Nome = "Clínica Tela", .TipoPessoa = "F"}
        Return IdPrestador
    End Function

    Private Function NovaPessoa(StrMatricula As String, StrNome As String, StrSituacao As String) As Integer
        Return Valor("insert into pessoas (matricula, nome, situacao) values (@p1, @p2, @p3) returning id_pessoa", StrMatricula, StrNome, StrSituacao)
    End Function

    Private Function NovoAtendimento(IdPessoa As Integer, IdPrestador As Integer, vdData As Date, IdServico As Integer, vnValor As Decimal) As Integer
        ' Each attendance gets situation 'A', type 'N' and a fixed 10:00 time on the given date.
        ' Its service row splits the value 80/20 between provider and contributor, so 100 gives 80
        ' and 20.
        Dim IdAtendimento As Integer = Valor("insert into atendimento (id_pessoa, id_medico, tipo_servico, situacao, valor, dt_alteracao, hr_alteracao) values (@p1, @p2, 'N', 'A', @p3, @p4, '10:00') returning id_atendimento", IdPessoa, IdPrestador, vnValor, vdData)
        Valor("insert into atendimento_servico (id_atendimento, id_servico, valor, valor_prestador, valor_contribuinte) values (@p1, @p2, @p3, @p3 * 0.8, @p3 * 0.2)", IdAtendimento, IdServico, vnValor)
        Return IdAtendimento
    End Function

    <Fact>
    Public Sub BalcaoListaPessoasAtendimentosEAutorizacoesDaMatricula()
        Dim IdPrestador As Integer = NovoPrestador()
        ' A matrícula from a GUID prefix keeps rows from other tests and runs out of the lookup.
        ' Both people below share it as holder and dependent.
        Dim StrMatricula As String = "B" & Guid.NewGuid().ToString("N").Substring(0, 10)
        Dim IdTitular As Integer = NovaPessoa(StrMatricula, "Titular Balcão", "A")
        NovaPessoa(StrMatricula, "Dependente Balcão", "S")
        NovoAtendimento(IdTitular, IdPrestador, Date.Today, 1, 50D)
        ' There are two authorizations for the holder: 10 authorized with 2 done, and 5 authorized
        ' with all 5 done.
        Valor("insert into atendimento_autorizacao (data, matricula, id_pessoa, id_prestador, situacao, tipo, sessoes_autorizadas, sessoes_realizadas) values (current_date, @p1, @p2, @p3, 'P', 'F', 10, 2), (current_date, @p1, @p2, @p3, 'P', 'F', 5, 5)", StrMatricula, IdTitular, IdPrestador)

        Using frm As New FormBalcao
            frm.CarregaBalcao(StrMatricula)
            Dim dtPessoas As DataTable = frm.DgvPessoas.DataSource
            ' The stored situation codes 'A' and 'S' come back as words, holder first.
            Assert.Equal({"Ativo", "Suspenso"}, dtPessoas.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Situação"))).ToArray())
            Assert.Equal(1, CType(frm.DgvAtendimentos.DataSource, DataTable).Rows.Count)
            Dim dtAutorizacoes As DataTable = frm.DgvAutorizacoes.DataSource
            ' Only the authorization with sessions left is listed; the 5-of-5 one is not. That is
            ' why the single row has 10 authorized.
            Assert.Equal(1, dtAutorizacoes.Rows.Count)
            Assert.Equal(10, dtAutorizacoes.Rows(0)("Autorizadas"))
        End Using
    End Sub

    <Fact>
    Public Sub RelatoriosDoPrestadorSomamOPeriodo()
        Dim IdPrestador As Integer = NovoPrestador()
        Dim IdPessoa As Integer = NovaPessoa("R" & Guid.NewGuid().ToString("N").Substring(0, 10), "Paciente Relatório", "A")
        ' id_servico is given explicitly, so a random id in this range makes a clash with existing
        ' services unlikely. Only the exam has a non-empty CBHPM code.
        Dim IdExame As Integer = Valor("insert into servico (id_servico, descricao, cbhpm_capitulo, valor) values (@p1, 'Hemograma', '40304361', 20) returning id_servico", New Random().Next(900000, 999999999))
        Dim IdConsulta As Integer = Valor("insert into servico (id_servico, descricao, cbhpm_capitulo, valor) values (@p1, 'Consulta', '', 100) returning id_servico", New Random().Next(900000, 999999999))
        Valor("insert into prestador_servicos (id_prestador, id_servico) values (@p1, @p2), (@p1, @p3)", IdPrestador, IdExame, IdConsulta)
        NovoAtendimento(IdPessoa, IdPrestador, New Date(2024, 3, 5), IdConsulta, 100D)
        NovoAtendimento(IdPessoa, IdPrestador, New Date(2024, 3, 20), IdExame, 20D)
        NovoAtendimento(IdPessoa, IdPrestador, New Date(2024, 4, 2), IdExame, 20D)

        Using frm As New frmRelatoriosCredenciados
            ' The period is 1 to 31 March. Two attendances (5 and 20 March) fall inside it and the
            ' 2 April one is outside. The default report therefore lists 2 rows.
            frm.DtpInicio.Value = New Date(2024, 3, 1)
            frm.DtpFim.Value = New Date(2024, 3, 31)
            frm.CarregaRelatorio()
            Assert.Equal(2, CType(frm.DgvRelatorio.DataSource, DataTable).Rows.Count)

            frm.vsRelatorio = "Faturamento"
            frm.CarregaRelatorio()
            Dim dtFaturamento As DataTable = frm.DgvRelatorio.DataSource
            ' The period's values are 100 + 20 = 120. The contributor share is 0.2 × 100 + 0.2 ×
            ' 20 = 20 + 4 = 24.
            Assert.Equal(120D, dtFaturamento.Rows.Cast(Of DataRow).Sum(Function(r) CDec(r("Valor"))))
            Assert.Equal(24D, dtFaturamento.Rows.Cast(Of DataRow).Sum(Function(r) CDec(r("Valor Contribuinte"))))

            frm.vsRelatorio = "Exames"
            frm.CarregaRelatorio()
            ' Of the two services used in March, only the exam with a CBHPM code is listed, as a
            ' single row.
            Assert.Equal("Hemograma", CType(frm.DgvRelatorio.DataSource, DataTable).Rows.Cast(Of DataRow).Single()("Exame/Procedimento"))

            frm.vsRelatorio = "TabelaCBHPM"
            frm.CarregaRelatorio()
            ' The table report lists both services linked to the provider in prestador_servicos,
            ' independent of attendances.
            Assert.Equal(2, CType(frm.DgvRelatorio.DataSource, DataTable).Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ResumoDePacotesSomaAsSessoesPorAutorizacao()
        Dim IdPrestador As Integer = NovoPrestador()
        Dim IdPessoa As Integer = NovaPessoa("F" & Guid.NewGuid().ToString("N").Substring(0, 10), "Paciente Fisio", "A")
        ' Both May attendances point to this authorization through the autorizacao column.
        Dim IdAutorizacao As Integer = Valor("insert into atendimento_autorizacao (data, id_pessoa, id_prestador, situacao, tipo, sessoes_autorizadas, sessoes_realizadas) values ('2024-05-01', @p1, @p2, 'P', 'F', 10, 2) returning id_atendimento_autorizacao", IdPessoa, IdPrestador)
        Valor("insert into atendimento (id_pessoa, id_medico, tipo_servico, situacao, valor, dt_alteracao, autorizacao) values (@p1, @p2, 'CF', 'A', 21.22, '2024-05-02', @p3), (@p1, @p2, 'CF', 'A', 21.22, '2024-05-09', @p3)", IdPessoa, IdPrestador, IdAutorizacao)

        Using frm As New frmRelatoriosCredenciados
            frm.vsRelatorio = "ResumoPacotes"
            frm.DtpInicio.Value = New Date(2024, 5, 1)
            frm.DtpFim.Value = New Date(2024, 5, 31)
            frm.CarregaRelatorio()
            Dim dr As DataRow = CType(frm.DgvRelatorio.DataSource, DataTable).Rows.Cast(Of DataRow).Single()
            ' The two linked sessions in May are counted and summed: 2 × 21.22 = 42.44.
            Assert.Equal(2, dr("Sessões no período"))
            Assert.Equal(42.44D, dr("Valor"))
        End Using
    End Sub

    <Fact>
    Public Sub RelatorioDoCadastroMostraOsAtendimentosDaPessoa()
        Dim IdPrestador As Integer = NovoPrestador()
        Dim IdPessoa As Integer = NovaPessoa("C" & Guid.NewGuid().ToString("N").Substring(0, 10), "Contribuinte Relatório", "A")
        NovoAtendimento(IdPessoa, IdPrestador, Date.Today, 1, 30D)
        NovoAtendimento(IdPessoa, IdPrestador, Date.Today.AddDays(-1), 1, 30D)
        ' formRelatoriosCadastro takes its person from Main._gPessoa. It loads on Show, and
        ' DoEvents lets that load finish before the grid is read.
        Main._gPessoa = New ClsPessoa With {.Id = IdPessoa, .Nome = "Contribuinte Relatório"}

        Using frm As New formRelatoriosCadastro
            frm.Show()
            Application.DoEvents()
            Dim dt As DataTable = frm.DgvRelatorio.DataSource
            Assert.Equal(2, dt.Rows.Count)
            Assert.Equal("Clinica Tela", dt.Rows(0)("Prestador"))
        End Using
    End Sub

    <Fact>
    Public Sub UploadDeDocumentosGravaCamposEDocumentoEApaga()
        Dim IdPrestador As Integer = NovoPrestador()
        ' The documents row with situation 'P' is what the form shows as "Pendente".
        Valor("insert into prestador_documentos (id_prestador, situacao) values (@p1, 'P')", IdPrestador)
        Dim StrArquivo As String = IO.Path.Combine(IO.Path.GetTempPath(), "rg" & IdPrestador & ".pdf")
        ' These four bytes are written so the stored upload can be checked by its length of 4
        ' below.
        IO.File.WriteAllBytes(StrArquivo, {37, 80, 68, 70})

        ' Messages the form shows while this block is open are collected in dlg.Mensagens and
        ' checked at the end.
        Using dlg As New Dialogos()
            Using frm As New FrmUploadDocumentos
                frm.Show()
                Assert.Equal("Pendente", frm.MskAuditoria.Text)
                frm.MskDependentes.Text = "2"
                frm.MskEmail.Text = "clinica@exemplo.com"
                ' o arquivo que BtnPesquisarRG escolheria na janela de arquivos
                GetType(FrmUploadDocumentos).GetField("StrRG", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(frm, StrArquivo)
                ' Saving writes three places: dependents to prestador.dep_ir, e-mail to
                ' prestador_documentos, and the file bytes to upload with id_tipo_upload 6.
                frm.btnGravar.PerformClick()
            End Using
            ' Trim lets a padded stored value still compare equal to "2".
            Assert.Equal("2", CStr(Valor("select dep_ir from prestador where id_prestador=@p1", IdPrestador)).Trim())
            Assert.Equal("clinica@exemplo.com", Valor("select email from prestador_documentos where id_prestador=@p1", IdPrestador))
            Assert.Equal(4, Valor("select length(imagem) from upload where id_prestador=@p1 and id_tipo_upload=6", IdPrestador))

            ' A second form, opened after the save, must find the stored document, so its button
            ' is enabled. Deleting from there must remove every upload row of the provider.
            Using frm As New FrmUploadDocumentos
                frm.Show()
                Assert.True(frm.BtnRG.Enabled)
                frm.BtnApagarRG.PerformClick()
            End Using
            Assert.Contains("Documento apagado com sucesso.", dlg.Mensagens)
        End Using
        Assert.Equal(0L, Valor("select count(*) from upload where id_prestador=@p1", IdPrestador))
    End Sub

    <Fact>
    Public Sub UploadDeDocumentosAbrePrestadorComCamposNulos()
        Dim IdPrestador As Integer = NovoPrestador()
        ' Null dependents and attendance limit must not stop the form from opening. The capacity
        ' field then stays empty while the e-mail still loads.
        Valor("update prestador set dep_ir=null, limite_atendimentos=null where id_prestador=@p1", IdPrestador)
        Valor("insert into prestador_documentos (id_prestador, email) values (@p1, 'clinica@exemplo.com')", IdPrestador)

        Using frm As New FrmUploadDocumentos
            frm.Show()
            Assert.Equal("", frm.MskCapacidade.Text)
            Assert.Equal("clinica@exemplo.com", frm.MskEmail.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ExibeDocumentoCabeNaTelaEGiraSoImagem()
        ' uma imagem mais alta que a tela
        Using bmp As New Bitmap(100, Screen.PrimaryScreen.Bounds.Height + 200), ms As New IO.MemoryStream
            ' The PNG is 200 pixels taller than the primary screen. Once shown, the form must
            ' still end within the screen height.
            bmp.Save(ms, Imaging.ImageFormat.Png)
            Using frm As New formExibeDocumento With {.ImageByte = ms.ToArray()}
                frm.Show()
                Assert.True(frm.Bottom <= Screen.PrimaryScreen.Bounds.Height)
            End Using
        End Using
        ' dados que não são imagem: o aviso, e o botão de girar sem imagem nada faz
        Using dlg As New Dialogos(), frm As New formExibeDocumento With {.ImageByte = Text.Encoding.ASCII.GetBytes("texto comum")}
            ' These bytes are not an image, so the picture box stays empty. Dispara calls the
            ' protected OnClick through reflection, so the rotate handler runs regardless of
            ' whether a PerformClick would be accepted.
            frm.Show()
            Dispara(frm.btnRotacionar, "OnClick", EventArgs.Empty)
            Assert.Null(frm.picDocumento.Image)
        End Using
    End Sub

End Class
