''' <summary>
''' Contribuinte (titular) ou dependente, pela tabela pessoas.
''' </summary>
Public Class ClsPessoa

#Region "Propriedades"
    Public Property Id As Integer = 0
    Public Property Matricula As String = ""
    Public Property Nome As String = ""
    Public Property NomeTitular As String = ""
    ' A ativo, S suspenso, T transferido/terminado
    Public Property Situacao As String = ""
    Public Property SituacaoAuxiliar As String = ""
    Public Property CPF As String = ""
    Public Property RG As String = ""
    Public Property Endereco As String = ""
    Public Property Telefone As String = ""
    Public Property Celular As String = ""
    Public Property Sexo As String = ""
    Public Property Email As String = ""
    Public Property EmailTitular As String = ""
    ' N nenhum, E email, S sms, W whatsapp
    Public Property TipoComunicacao As String = ""
    Public Property TipoComunicacaoTitular As String = ""
    ' 2 titular
    Public Property TipoUsuarioId As Integer = 0
    Public Property EstadoCivilId As Integer = 0
    Public Property SecretariaId As Integer = 0
    Public Property CargoId As Integer = 0
    Public Property DataNascimento As Date
    Public Property DataNascimentoTitular As Date
    Public Property DataGestante As Date
    Public Property DataConsignacao As Date
    Public Property ValorConsignacao As Decimal = 0
    Public Property DataLiberaçãoPericia As Date
    Public Property DataLiberaçãoExtracao3M As Date
    Public Property DataRecadastramento As Date
    Public Property DataSenhaPessoa As Date
    Public Property SenhaDaPessoaNoBanco As String = ""
    Public Property LiberaUsoPorSenha As Boolean = False
    Public Property Menor12anos As Boolean = False
    Public Property AutorizacaoFisioterapia As Integer = 0
    Public Property AutorizacoesEmAberto As Integer = 0
    Public Property TotalDespesasConsignadas As Decimal = 0
    Public Property ExamesClinicosRealizadosNoAnoCorrente As Integer = 0
#End Region

#Region "Metodos"
    Public Sub Inicializar()
    End Sub

    Public Function CarregarPessoa(ByVal IdPessoa As Integer) As Boolean
        Return False
    End Function

    Public Function VerificaDocumentoGED(ByVal IdTipoUpload As Integer) As Integer
        Return 0
    End Function

    Public Function ValidarBiometria(ByVal IdDigital As Integer) As Boolean
        Return False
    End Function

    Public Function ConsultasFisioterapiasNoPrazo(ByVal StrMatricula As String, ByVal DiaDaSemana As Integer, ByVal IdAutorizacao As Integer) As Integer
        Return 0
    End Function
#End Region

End Class
