''' <summary>
''' Tests ClsBancoNPG through the global _PG against the test database. They cover an open reader
''' kept alongside Execute and nested DrQuery calls inside a manual transaction, rollback of the
''' whole transaction when one statement fails, 150 readers that are never closed, and DsQuery with
''' stored binary files. Each test finds its own rows by a GUID marker or a random link id. Valor
''' opens a separate connection, so it shows what other sessions can see.
''' </summary>
Public Class ClsBancoNPGTests

    Public Sub New()
        BancoTeste.Prepara()
    End Sub

    <Fact>
    Public Sub LeitorAbertoComExecuteDrQueryELastvalNaMesmaTransacao()
        Dim vsMarca As String = "npg" & Guid.NewGuid().ToString("N")
        Dim lstIds As New List(Of Long)
        Assert.True(_PG.Conectar(False))
        ' This reader is opened before "begin" and is still being read while the inserts and the
        ' other queries run on the same object.
        Dim rs As NpgsqlDataReader = _PG.DrQuery("select generate_series(1,3)", False)
        _PG.Execute("begin", False)
        While rs.Read
            _PG.Execute("insert into historico (tabela, operacao, valor) values (@p1, 'I', @p2)", False, vsMarca, CStr(rs(0)))
            Dim rsa As NpgsqlDataReader = _PG.DrQuery("select lastval()", False)
            rsa.Read()
            lstIds.Add(rsa(0))
            Dim drOutro As NpgsqlDataReader = _PG.DrQuery("select 1", False)
            Assert.True(drOutro.HasRows)
        End While
        ' antes do commit, outra conexão não vê as linhas
        Assert.Equal(0L, CLng(Valor("select count(*) from historico where tabela=@p1", vsMarca)))
        _PG.Execute("commit", False)
        _PG.Desconectar()
        Assert.True(_PG.RetornoExecute)
        ' lastval() is expected to give a distinct id after each of the three inserts. Those ids
        ' must match the committed rows.
        Assert.Equal(3, lstIds.Distinct.Count)
        Assert.Equal(3L, CLng(Valor("select count(*) from historico where tabela=@p1 and id_historico = any(@p2)", vsMarca, lstIds.ToArray)))
    End Sub

    <Fact>
    Public Sub FalhaDentroDaTransacaoDesfazTudoERetornoFalse()
        Dim vsMarca As String = "npg" & Guid.NewGuid().ToString("N")
        _PG.Conectar(False)
        _PG.Execute("begin", False)
        _PG.Execute("insert into historico (tabela, operacao) values (@p1, 'I')", False, vsMarca)
        ' The statement fails inside the transaction. The commit that follows is expected to leave
        ' none of the transaction's rows, and RetornoExecute is expected to report the failure.
        _PG.Execute("insert into tabela_que_nao_existe values (1)", False)
        _PG.Execute("commit", False)
        Assert.False(_PG.RetornoExecute)
        Assert.NotEqual("", _PG.UltimoErro)
        _PG.Desconectar()
        Assert.Equal(0L, CLng(Valor("select count(*) from historico where tabela=@p1", vsMarca)))
    End Sub

    <Fact>
    Public Sub LeitoresAbandonadosNaoEsgotamAsConexoes()
        _PG.Conectar(False)
        ' None of these readers is closed. The test expects each query still to return its own
        ' value.
        For i As Integer = 1 To 150
            Dim dr As NpgsqlDataReader = _PG.DrQuery("select " & i, False)
            dr.Read()
            Assert.Equal(i, dr(0))
        Next
        _PG.Desconectar()
    End Sub

    <Fact>
    Public Sub DsQuerySemConectarEArquivoBinarioGuardado()
        Dim vsArquivo As String = IO.Path.GetTempFileName()
        IO.File.WriteAllBytes(vsArquivo, {1, 2, 3, 250})
        Dim vnVinculo As Integer = New Random().Next(100000, 999999)
        Assert.True(_PG.InsereArquivoBinario(7, 24, vnVinculo, vsArquivo, 0, Nothing, "teste", "127.0.0.1", Date.Today, "10:00", "A", ""))
        ' DsQuery is called without Conectar. The later delete also runs through DsQuery.
        Dim ds As DataSet = _PG.DsQuery("select imagem, id_tipo_upload, id_prestador from upload where id_tabela_vinculada=" & vnVinculo)
        Assert.Equal(1, ds.Tables(0).Rows.Count)
        Assert.Equal(New Byte() {1, 2, 3, 250}, CType(ds.Tables(0).Rows(0)("imagem"), Byte()))
        _PG.DsQuery("delete from upload where id_tabela_vinculada=" & vnVinculo)
        Assert.Equal(0L, CLng(Valor("select count(*) from upload where id_tabela_vinculada=@p1", vnVinculo)))

        ' A path that doesn't exist is expected to return False and leave a "não encontrado"
        ' message in UltimoErro.
        Assert.False(_PG.InsereArquivoBinario(7, 24, vnVinculo, vsArquivo & ".nao", 0, Nothing, "teste", "127.0.0.1", Date.Today, "10:00", "A", ""))
        Assert.Contains("não encontrado", _PG.UltimoErro)
    End Sub

End Class
