''' <summary>
''' Checks that ClsServico.Carregar takes Valor and ValorPrestador from the servico row when the
''' value passed in is zero, and uses a nonzero value passed in instead of the table's.
''' </summary>
Public Class ClsServicoTests

    <Fact>
    Public Sub Carregar_le_o_valor_da_tabela_servico()
        BancoTeste.Prepara()
        ' A random id of at least 900000 makes a collision with an existing service row unlikely.
        Dim IdServico As Integer = New Random().Next(900000, 999999999)
        BancoTeste.Valor("INSERT INTO servico (id_servico, descricao, valor, valor_prestador) VALUES (@p1, 'SERVICO DO CARREGAR', 80, 60)", IdServico)
        Dim oServico As New ClsServico
        oServico.Carregar(IdServico, New ClsMedico(0), 0D, "", New ClsPessoa, Nothing)
        Assert.Equal(80D, oServico.Valor)
        Assert.Equal(60D, oServico.ValorPrestador)
        ' um valor informado vale sobre o da tabela
        oServico.Carregar(IdServico, New ClsMedico(0), 95D, "", New ClsPessoa, Nothing)
        Assert.Equal(95D, oServico.Valor)
    End Sub

End Class
