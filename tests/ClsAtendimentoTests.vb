Imports System.Drawing.Printing

''' <summary>
''' Tests ClsAtendimento against the test database. Each test creates its own patient and services
''' through direct inserts, with random registration numbers and ids, and then checks the stored
''' rows with Valor.
''' </summary>
Public Class ClsAtendimentoTests

    ''' <summary>
    ''' The doctor is built in memory and never read from the database. Its Id and category are
    ''' passed unchanged to every GravarAtendimento call.
    ''' </summary>
    Private ReadOnly oMedico As New ClsMedico(0) With {.Id = 7001, .Categoria = "CM"}

    ''' <summary>
    ''' xUnit builds a new instance for each test, so the globals are reset every time. The login
    ''' "teste_atend" is the value the first test expects to find in atendimento.login.
    ''' </summary>
    Public Sub New()
        BancoTeste.Prepara()
        Main._t = New cTools
        Main._u = New ClsUsuario With {.Login = "teste_atend"}
    End Sub

    Private Function NovaPessoa() As ClsPessoa
        Dim vsMatricula As String = CStr(New Random().Next(10000000, 99999999))
        ' The insert returns the new id_pessoa through "returning", and Valor hands that first
        ' value back.
        Dim vnId As Integer = Valor("insert into pessoas (nome, matricula, situacao) values ('PACIENTE TESTE', @p1, 'A') returning id_pessoa", vsMatricula)
        Return New ClsPessoa With {.Id = vnId, .Matricula = vsMatricula, .Nome = "PACIENTE TESTE"}
    End Function

    Private Function NovoServico(ByVal vsDescricao As String) As Integer
        ' Every service is inserted with valor 10, valor_prestador 7 and valor_contribuinte 3. The
        ' grid test's expected totals come from these numbers, not from DecValor: two services
        ' give 14.00 and 6.00.
        Dim vnId As Integer = New Random().Next(900000, 999999999)
        Valor("insert into servico (id_servico, descricao, valor, valor_prestador, valor_contribuinte) values (@p1, @p2, 10, 7, 3)", vnId, vsDescricao)
        Return vnId
    End Function

    ' Grava um atendimento com dois serviços do grid (linhas 0 e 2)
    Private Function GravaComGrid(ByVal oAtend As ClsAtendimento, ByVal oPessoa As ClsPessoa) As Long
        ' vsDataConsulta is SQL text, so CURRENT_DATE goes in bare, while a literal date needs
        ' quotes, as in '2024/05/06'. Row 1 of the grid is left empty on purpose, and the expected
        ' total is 10 + 5.5 = 15.50.
        oAtend.Inicializar()
        oAtend.vsDataConsulta = "CURRENT_DATE"
        oAtend.IntServico(0) = NovoServico("HEMOGRAMA") : oAtend.DecValor(0) = 10D
        oAtend.IntServico(2) = NovoServico("GLICOSE") : oAtend.DecValor(2) = 5.5D
        Return oAtend.GravarAtendimento(oPessoa, oMedico, 0, "P", "LB")
    End Function

    <Fact>
    Public Sub GravaComServicoPrincipalEComItensDoGrid()
        Dim oPessoa As ClsPessoa = NovaPessoa()
        Dim oAtend As New ClsAtendimento
        oAtend.Inicializar()
        oAtend.vsDataConsulta = "'2024/05/06'"
        ' The test expects the contribuinte part, 40, on the atendimento_servico row. It expects
        ' the principal value, 80, on atendimento.valor.
        oAtend.ValorServicoPrincipal = 80D : oAtend.ValorServicoPrincipalPrestador = 80D : oAtend.ValorServicoPrincipalContribuinte = 40D
        Dim vnServico As Integer = NovoServico("CONSULTA TESTE")
        Dim vnId As Long = oAtend.GravarAtendimento(oPessoa, oMedico, vnServico, "N", "CM")
        Assert.True(vnId > 0)
        Assert.Equal(vnId, oAtend.IdAtendimento)
        ' The date written as '2024/05/06' is expected back in the form 2024-05-06.
        Assert.Equal("A|N|80.00|2024-05-06|teste_atend", Valor("select situacao||'|'||excedente||'|'||valor||'|'||dt_alteracao||'|'||login from atendimento where id_atendimento=@p1", vnId))
        Assert.Equal("1|40.00", Valor("select count(*)||'|'||max(valor_contribuinte) from atendimento_servico where id_atendimento=@p1 and id_servico=@p2", vnId, vnServico))

        ' The same object is reused for a second recording, and the test expects a larger id from
        ' it.
        Dim vnIdGrid As Long = GravaComGrid(oAtend, oPessoa)
        Assert.True(vnIdGrid > vnId)
        Assert.Equal("P|15.50", Valor("select situacao||'|'||valor from atendimento where id_atendimento=@p1", vnIdGrid))
        ' as parcelas do prestador e do contribuinte vêm do serviço, como no principal
        Assert.Equal("2|14.00|6.00", Valor("select count(*)||'|'||sum(valor_prestador)||'|'||sum(valor_contribuinte) from atendimento_servico where id_atendimento=@p1", vnIdGrid))
    End Sub

    <Fact>
    Public Sub LimiteDeConsultasTornaAConsultaExcedente()
        ' A yearly limit of 1 means one recorded consultation reaches it. The Finally block
        ' restores the column default so other tests see the normal setup.
        Valor("update setup set limite_anual_consultas=1")
        Try
            ' Service 1 is inserted only if it is absent, so repeated runs don't hit a duplicate
            ' key.
            Valor("insert into servico (id_servico, descricao) select 1, 'CONSULTA MEDICA' where not exists (select 1 from servico where id_servico=1)")
            Dim oPessoa As ClsPessoa = NovaPessoa()
            Dim oAtend As New ClsAtendimento
            oAtend.Inicializar()
            ' abaixo do limite: sem pergunta, continua normal
            Assert.True(oAtend.ValidaLimiteConsultasOuAtivaBonusExcedente(oPessoa, oMedico, 1))
            Assert.Equal("N", oAtend.StrTipoConsulta)
            oAtend.ValorServicoPrincipal = 80D
            ' This first consultation puts the patient at the limit for the checks that follow.
            oAtend.GravarAtendimento(oPessoa, oMedico, 1, oAtend.StrTipoConsulta, "CM")
            ' no limite: o usuário recusa e a gravação para; concorda e vira excedente
            Using dlg As New Dialogos(DialogResult.No, DialogResult.Yes)
                Assert.False(oAtend.ValidaLimiteConsultasOuAtivaBonusExcedente(oPessoa, oMedico, 0))
                Assert.True(oAtend.ValidaLimiteConsultasOuAtivaBonusExcedente(oPessoa, oMedico, 0))
                Assert.Contains("limite anual", dlg.Mensagens(0))
            End Using
            ' Accepting the prompt switches the type to "E", and the test expects that type to be
            ' stored as excedente 'S'.
            Assert.Equal("E", oAtend.StrTipoConsulta)
            Dim vnId As Long = oAtend.GravarAtendimento(oPessoa, oMedico, 1, oAtend.StrTipoConsulta, "CM")
            Assert.Equal("S", Valor("select excedente from atendimento where id_atendimento=@p1", vnId))
        Finally
            Valor("update setup set limite_anual_consultas=default")
        End Try
    End Sub

    <Fact>
    Public Sub CorrecaoSubstituiServicosECancelamentoMarca()
        Dim oPessoa As ClsPessoa = NovaPessoa()
        Dim oAtend As New ClsAtendimento
        Dim vnId As Long = GravaComGrid(oAtend, oPessoa)
        ' Clearing the grid leaves only row 1 with a service. The test expects the correction to
        ' replace both earlier services with this one.
        oAtend.InicializaGrid()
        Dim vnServico As Integer = NovoServico("RAIO X")
        oAtend.IntServico(1) = vnServico : oAtend.DecValor(1) = 30D
        oAtend.vsDataConsulta = "'2024/06/03'"
        Using dlg As New Dialogos()
            ' After the correction, the test expects the row to hold 30.00, the new date and this
            ' service's contribuinte value of 3.00.
            Assert.True(oAtend.SalvarCorrecoes(vnId, oMedico, "valor do exame corrigido", 0, oPessoa))
            ' com 0, cancela o último gravado por este objeto
            Assert.True(oAtend.CancelarAtendimento("canc_teste", 0))
        End Using
        Assert.Equal(vnServico & "|3.00", CStr(Valor("select string_agg(id_servico||'|'||valor_contribuinte, ',') from atendimento_servico where id_atendimento=@p1", vnId)))
        Assert.Equal("30.00|2024-06-03|C", Valor("select valor||'|'||dt_alteracao||'|'||situacao from atendimento where id_atendimento=@p1", vnId))
        ' The history rows are sorted by operation, giving one 'A' row and one 'C' row for this
        ' atendimento. Only the cancel row carries the login passed to CancelarAtendimento.
        Assert.Equal("A,C", Valor("select string_agg(operacao, ',' order by operacao) from historico where tabela='atendimento' and valor=@p1", CStr(vnId)))
        Assert.Equal(1L, Valor("select count(*) from historico where tabela='atendimento' and valor=@p1 and usuario='canc_teste'", CStr(vnId)))
    End Sub

    ' Desenha o comprovante do atendimento com a mesma consulta do ImprimirComprovante
    Private Function DesenhaRecibo(ByVal oAtend As ClsAtendimento, ByVal vnId As Long) As Bitmap
        ' The query is ordered by ats.valor, so the 5.50 row comes before the 10.00 row. The id is
        ' a Long, so it is concatenated without quotes.
        _PG.Conectar(False)
        Dim dr As NpgsqlDataReader = _PG.DrQuery("SELECT id_atendimento, p.matricula, to_ascii(p.nome ,'LATIN1') nome_paciente," &
                                                  "to_ascii(s.descricao ,'LATIN1') nome_servico, a.valor, id_juridica, id_medico, " &
                                                  "a.situacao, ats.valor, a.dt_alteracao, a.hr_alteracao, a.login, tipo_servico " &
                                                  " FROM atendimento a inner join atendimento_servico ats using(id_atendimento)" &
                                                  " inner join servico s using(id_servico)" &
                                                  " inner join pessoas p using(id_pessoa)" &
                                                  " where a.id_atendimento=" & vnId & " order by ats.valor", False)
        ' The first row is read here. ImprimirRecibo has to go on from that row and read the rest.
        Assert.True(dr.Read())
        Dim bmp As New Bitmap(400, 600)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            ' The page is the whole 400x600 bitmap, with margins of 20 pixels.
            oAtend.ImprimirRecibo(New PrintPageEventArgs(g, New Rectangle(20, 20, 360, 560), New Rectangle(0, 0, 400, 600), New PageSettings()), dr, "Solsalia Versão 1.0.00")
        End Using
        ' as duas linhas de serviço foram lidas
        Assert.False(dr.Read())
        _PG.Desconectar()
        Return bmp
    End Function

    <Fact>
    Public Sub ImprimirReciboDesenhaTodosOsServicosComOsCentavos()
        Dim oAtend As New ClsAtendimento
        Dim vnId As Long = GravaComGrid(oAtend, NovaPessoa())
        Dim bmpCentavos As Bitmap = DesenhaRecibo(oAtend, vnId)
        Dim vnEscuros As Integer = 0
        ' Every other pixel is sampled in both directions. More than 200 dark samples shows that
        ' text was drawn.
        For x As Integer = 0 To bmpCentavos.Width - 1 Step 2
            For y As Integer = 0 To bmpCentavos.Height - 1 Step 2
                If bmpCentavos.GetPixel(x, y).GetBrightness() < 0.5 Then vnEscuros += 1
            Next
        Next
        Assert.True(vnEscuros > 200)
        ' 5,50 e o total 15,50 sem os centavos desenham outro comprovante
        Valor("update atendimento_servico set valor=trunc(valor) where id_atendimento=@p1", vnId)
        Valor("update atendimento set valor=trunc(valor) where id_atendimento=@p1", vnId)
        Dim bmpInteiros As Bitmap = DesenhaRecibo(oAtend, vnId)
        Dim vbDiferentes As Boolean = False
        ' Every pixel is compared, and a single difference is enough. Truncation turns 5.50 into 5
        ' and 15.50 into 15, so a difference shows that the cents reach the drawing.
        For x As Integer = 0 To bmpCentavos.Width - 1
            For y As Integer = 0 To bmpCentavos.Height - 1
                If bmpCentavos.GetPixel(x, y) <> bmpInteiros.GetPixel(x, y) Then vbDiferentes = True
            Next
        Next
        Assert.True(vbDiferentes)
    End Sub

End Class
