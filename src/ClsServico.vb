''' <summary>
''' Serviço (tabela servico).
''' </summary>
Public Class ClsServico

#Region "Propriedades"
    Public Property Id As Integer = 0
    Public Property Valor As Decimal = 0
    Public Property ValorPrestador As Decimal = 0
    Public Property ValorContribuinte As Decimal = 0
    Public Property ValorExcedente As Decimal = 0
    Public Property TetoAtendimentos As Integer = 0
#End Region

#Region "Metodos"
    ''' <summary>
    ''' Carrega o serviço (tabela servico, onde está o valor: prestador_servicos só vincula o serviço ao
    ''' prestador); um vnValor informado (maior que zero) vale sobre o da tabela.
    ''' </summary>
    Public Sub Carregar(ByVal IdServico As Integer, ByVal Medico As ClsMedico, ByVal vnValor As Decimal, ByVal StrTexto As String, ByVal Pessoa As ClsPessoa, ByVal Setup As ClsSetup)
        Id = IdServico
        Valor = 0 : ValorPrestador = 0 : ValorContribuinte = 0 : ValorExcedente = 0 : TetoAtendimentos = 0

        Dim ds As DataSet = _PG.DsQuery("SELECT s.valor, s.valor_prestador, s.valor_contribuinte, s.valor_excedente, s.teto_atendimentos" &
                                        " FROM servico s WHERE s.id_servico=@p1", IdServico)
        If ds.Tables(0).Rows.Count = 0 Then Exit Sub

        Dim r As DataRow = ds.Tables(0).Rows(0)
        Valor = Numero(r(0))
        ValorPrestador = Numero(r(1))
        ValorContribuinte = Numero(r(2))
        ValorExcedente = Numero(r(3))
        TetoAtendimentos = Numero(r(4))
        If vnValor > 0 Then Valor = vnValor
    End Sub
#End Region

#Region "Auxiliares"
    Private Function Numero(ByVal valor As Object) As Decimal
        If IsDBNull(valor) Then Return 0
        Return CDec(valor)
    End Function
#End Region

End Class
