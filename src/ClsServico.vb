''' <summary>
''' Serviço (tabela servico) com o valor do prestador (prestador_servicos).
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
    Public Sub Carregar(ByVal IdServico As Integer, ByVal Medico As ClsMedico, ByVal vnValor As Decimal, ByVal StrTexto As String, ByVal Pessoa As ClsPessoa, ByVal Setup As ClsSetup)
    End Sub
#End Region

End Class
