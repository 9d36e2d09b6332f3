''' <summary>
''' Prestador conveniado (tabela prestador).
''' </summary>
Public Class ClsMedico

#Region "Propriedades"
    Public Property Id As Integer = 0
    Public Property Nome As String = ""
    Public Property Endereco As String = ""
    ' F física, J jurídica
    Public Property TipoPessoa As String = ""
    ' 1 hospital, 2 consultório médico, 3 laboratório/exames, 4 consultório/pronto atendimento, 5 procedimentos
    Public Property Modo As Integer = 0
    Public Property Categoria As String = ""
    Public Property Especialidade As Integer = 0
    Public Property Especialidade2 As Integer = 0
    Public Property Especialidade3 As Integer = 0
    Public Property Especialidade4 As Integer = 0
    Public Property Dentista As Boolean = False
    Public Property Fisioterapeuta As Boolean = False
    Public Property Nutricionista As Boolean = False
    Public Property Otorrino As Boolean = False
    Public Property Oftalmo As Boolean = False
    Public Property Pericia As Boolean = False
    Public Property ConsultaCampanha As Boolean = False
    Public Property Internacao As Boolean = False
    Public Property LaboratorioAnalisesClinicas As Boolean = False
    Public Property FazExameNoConsultorio As Boolean = False
    Public Property UsaGrid As Boolean = False
    Public Property UsaServicoPrincipal As Boolean = False
    Public Property UsaAutorizacaoHospitalar As Boolean = False
    Public Property UsaLogLocal As Boolean = False
    Public Property LiberaCorrecoes As Boolean = False
    Public Property LiberaDigitacaoDireta As Boolean = False
    Public Property LiberaDigitacaoOffLine As Boolean = False
    Public Property LiberaRestricoesDigitacaoRPJ As Boolean = False
    Public Property ResponsavelFinanceiro_Id As Integer = 0
    ' minutos sem uso antes de fechar o programa
    Public Property Expirar As Integer = 0
    ' A alfabética, C código
    Public Property OrdemClassificacaoServicos As String = "A"
    Public Property PoolDeConexao As Boolean = True
    Public Property Alerta As String = ""
#End Region

    Public Sub New(ByVal IdPrestador As Integer)
    End Sub

#Region "Metodos"
    Public Function VerificaRestricoesOffLine(ByVal DataAtendimento As Date, ByVal StrTipo As String) As Boolean
        Return True
    End Function

    Public Sub VerificaSituacaoDocumentacao()
    End Sub

    Public Sub VerificaSituacaoAtendimentos()
    End Sub
#End Region

End Class
