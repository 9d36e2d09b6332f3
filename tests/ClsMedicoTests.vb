Public Class ClsMedicoTests

    Public Sub New()
        BancoTeste.Prepara()
    End Sub

    <Fact>
    Public Sub NewCarregaModoEMarcacoesDoPrestador()
        Dim IdPrestador As Integer = Valor("insert into prestador (nome, tipo_pessoa, modo, id_especialidade2, dentista, usa_grid, fisioterapeuta, expirar) values ('CLINICA TESTE', 'J', 4, 23, 'S', 'S', 'N', 15) returning id_prestador")

        Dim oMedico As New ClsMedico(IdPrestador)

        Assert.Equal(IdPrestador, oMedico.Id)
        Assert.Equal("CLINICA TESTE", oMedico.Nome)
        Assert.Equal(4, oMedico.Modo)
        Assert.Equal(23, oMedico.Especialidade2)
        Assert.True(oMedico.Dentista)
        Assert.True(oMedico.UsaGrid)
        Assert.False(oMedico.Fisioterapeuta)
        Assert.Equal(15, oMedico.Expirar)
    End Sub

    <Fact>
    Public Sub VerificaSituacaoDocumentacaoAvisaDocumentoVencido()
        Dim IdVencido As Integer = Valor("insert into prestador (nome, tipo_pessoa, modo) values ('VENCIDO TESTE', 'F', 2) returning id_prestador")
        Dim IdEmDia As Integer = Valor("insert into prestador (nome, tipo_pessoa, modo) values ('EM DIA TESTE', 'F', 2) returning id_prestador")
        Valor("insert into prestador_documentos (id_prestador, situacao, vencimento) values (@p1, 'V', current_date - 1)", IdVencido)
        Valor("insert into prestador_documentos (id_prestador, situacao, vencimento) values (@p1, 'V', current_date + 30)", IdEmDia)

        Dim oMedico As New ClsMedico(IdVencido)
        oMedico.VerificaSituacaoDocumentacao()
        Assert.Contains("vencida", oMedico.Alerta)

        oMedico = New ClsMedico(IdEmDia)
        oMedico.VerificaSituacaoDocumentacao()
        Assert.Equal("", oMedico.Alerta)
    End Sub

End Class
