''' <summary>
''' Exercises ClsPessoa and ClsAutorizacao against rows inserted with Valor, with BancoTeste.Prepara
''' run before each test. CarregarPessoa must resolve the holder that shares a dependent's matricula
''' and fill the Titular properties from that holder. ConsultasFisioterapiasNoPrazo must count only
''' one authorization's sessions in the current Sunday-to-Saturday week. ImpeditivosDeUso must
''' return an empty reason only for an authorization that is active and still has sessions left. The
''' first two tests use a random matricula so that their rows do not mix with rows from other tests.
''' </summary>
Public Class ClsPessoaTests

    Public Sub New()
        BancoTeste.Prepara()
    End Sub

    Private Function NovaMatricula() As String
        ' Returns a nine-digit number from 100000000 to 999999998, since Random.Next excludes its
        ' upper bound. A clash with an existing matricula is unlikely but possible.
        Return CStr(New Random().Next(100000000, 999999999))
    End Function

    <Fact>
    Public Sub CarregarPessoaTrazDadosDoTitularDaMatricula()
        Dim vsMatricula As String = NovaMatricula()
        ' The holder (id_tipo_usuario 2) and the dependent (3) share the matricula. The holder's
        ' email, communication type and birth date are what the dependent's Titular properties
        ' must return.
        Valor("insert into pessoas (matricula, nome, id_tipo_usuario, email, tipo_comunicacao, dt_nascimento, situacao) values (@p1, 'TITULAR TESTE', 2, 'titular@teste.example', 'E', '1970-03-15', 'A') returning id_pessoa", vsMatricula)
        ' Born 3650 days ago, the dependent is about ten years old, which is what makes
        ' Menor12anos true.
        Dim IdDependente As Integer = Valor("insert into pessoas (matricula, nome, id_tipo_usuario, tipo_comunicacao, dt_nascimento, situacao, valor_consignacao) values (@p1, 'DEPENDENTE TESTE', 3, 'N', current_date - 3650, 'A', 1234.56) returning id_pessoa", vsMatricula)
        Dim IdAutorizacao As Integer = Valor("insert into atendimento_autorizacao (id_pessoa, matricula, sessoes_autorizadas, sessoes_realizadas, situacao, data) values (@p1, @p2, 10, 2, 'A', current_date) returning id_atendimento_autorizacao", IdDependente, vsMatricula)

        Dim _Pessoa As New ClsPessoa
        Assert.True(_Pessoa.CarregarPessoa(IdDependente))

        Assert.Equal("DEPENDENTE TESTE", _Pessoa.Nome)
        Assert.Equal(3, _Pessoa.TipoUsuarioId)
        Assert.Equal("TITULAR TESTE", _Pessoa.NomeTitular)
        Assert.Equal("titular@teste.example", _Pessoa.EmailTitular)
        Assert.Equal("E", _Pessoa.TipoComunicacaoTitular)
        Assert.Equal(#3/15/1970#, _Pessoa.DataNascimentoTitular)
        Assert.True(_Pessoa.Menor12anos)
        Assert.Equal(Date.MinValue, _Pessoa.DataGestante)
        Assert.Equal(1234.56D, _Pessoa.ValorConsignacao)
        ' The single active authorization, with 2 of 10 sessions used, must count as one open
        ' authorization and be returned as the physiotherapy authorization.
        Assert.Equal(1, _Pessoa.AutorizacoesEmAberto)
        Assert.Equal(IdAutorizacao, _Pessoa.AutorizacaoFisioterapia)
    End Sub

    <Fact>
    Public Sub ConsultasFisioterapiasNoPrazoContaSoASemanaCorrente()
        Dim vsMatricula As String = NovaMatricula()
        Dim IdPessoa As Integer = Valor("insert into pessoas (matricula, nome, id_tipo_usuario, situacao) values (@p1, 'FISIO TESTE', 2, 'A') returning id_pessoa", vsMatricula)
        Dim IdAutorizacao As Integer = Valor("insert into atendimento_autorizacao (id_pessoa, matricula, sessoes_autorizadas, sessoes_realizadas, situacao, data) values (@p1, @p2, 10, 0, 'A', current_date) returning id_atendimento_autorizacao", IdPessoa, vsMatricula)
        Dim IdOutra As Integer = Valor("insert into atendimento_autorizacao (id_pessoa, matricula, sessoes_autorizadas, sessoes_realizadas, situacao, data) values (@p1, @p2, 10, 0, 'A', current_date) returning id_atendimento_autorizacao", IdPessoa, vsMatricula)
        ' In PostgreSQL, extract(dow) gives 0 for Sunday through 6 for Saturday. Subtracting it
        ' from today therefore lands on this week's Sunday.
        Dim vnDia As Integer = CInt(Valor("select extract(dow from current_date)::int"))

        ' domingo e sábado da semana corrente contam; o sábado anterior e a outra autorização não
        For Each vnDeslocamento As Integer In {-vnDia, 6 - vnDia, -vnDia - 1}
            ' For example, on a Wednesday vnDia is 3, giving offsets -3 (Sunday), 3 (Saturday) and
            ' -4 (the previous Saturday). Only the first two fall inside the week.
            Valor("insert into atendimento (id_pessoa, matricula, tipo_servico, situacao, autorizacao, dt_alteracao) values (@p1, @p2, 'CF', 'A', @p3, current_date + @p4)", IdPessoa, vsMatricula, IdAutorizacao, vnDeslocamento)
        Next
        ' Today's session belongs to the second authorization, so it must be left out of the count
        ' that is asked for IdAutorizacao.
        Valor("insert into atendimento (id_pessoa, matricula, tipo_servico, situacao, autorizacao, dt_alteracao) values (@p1, @p2, 'CF', 'A', @p3, current_date)", IdPessoa, vsMatricula, IdOutra)

        Assert.Equal(2, New ClsPessoa().ConsultasFisioterapiasNoPrazo(vsMatricula, vnDia, IdAutorizacao))
    End Sub

    <Fact>
    Public Sub ImpeditivosDeUsoRecusaCanceladaEEsgotadaEAceitaAUtilizavel()
        Dim _Autorizacao As New ClsAutorizacao
        Dim vetMotivos As New List(Of String)
        ' Dialogos answers any message box shown while the reasons are built, and records its text
        ' for the assertion below.
        Using dlg As New Dialogos()
            ' Each entry is situacao, authorized sessions and used sessions: cancelled, all 10
            ' used, and 9 of 10 used.
            For Each vsValores As String In {"C,10,2", "A,10,10", "A,10,9"}
                Dim vet() As String = vsValores.Split(","c)
                Dim IdAutorizacao As Integer = Valor("insert into atendimento_autorizacao (situacao, sessoes_autorizadas, sessoes_realizadas, data) values (@p1, @p2, @p3, current_date) returning id_atendimento_autorizacao", vet(0), CInt(vet(1)), CInt(vet(2)))
                ' The reader is advanced with Read before being passed to ImpeditivosDeUso, and
                ' closed before the next insert opens another command.
                Dim dr As NpgsqlDataReader = _PG.DrQuery("SELECT id_pessoa,sessoes_autorizadas,sessoes_realizadas,tipo,situacao,excedente FROM atendimento_autorizacao WHERE id_atendimento_autorizacao=@p1", False, IdAutorizacao)
                dr.Read()
                vetMotivos.Add(_Autorizacao.ImpeditivosDeUso(dr))
                dr.Close()
            Next
            ' o motivo é mostrado ao usuário
            Assert.Contains(vetMotivos(1), dlg.Mensagens)
        End Using
        Assert.Contains("cancelada", vetMotivos(0))
        Assert.Contains("sessões", vetMotivos(1))
        Assert.Equal("", vetMotivos(2))
    End Sub

End Class
