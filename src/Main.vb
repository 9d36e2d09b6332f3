Imports System.Configuration

Module Main

#Region "Objetos globais"
    Public _PG As ClsBancoNPG
    Public _s As ClsSessao
    Public _t As cTools
    Public _u As ClsUsuario
    Public _w As ClsWorkstation
    Public _e As ClsEmpresa
    Public _setup As ClsSetup
    Public _util As ClsUtil
    Public _toolsSiFam As clsSiFam
    Public _gPessoa As ClsPessoa
    Public oMedicoConveniado As ClsMedico
#End Region

#Region "Variaveis globais"
    Public StrConection_NPG_Solsalia As String = ""
    Public StrConection_NPG_SolsaliaInterno As String = ""
    Public StrConection_NPG_Transp As String = ""

    ' 0 RETAGUARDA; demais valores: modo do prestador (ClsMedico.Modo)
    Public vnGlo_ModoAtual As Integer = 0
    Public IdGlo_Medico As Integer = 0
    Public vnGlo_idLeitor As Integer = 0
    Public StrGloSQL As String = ""
    Public vsGlo_NomeArquivoLog As String = ""
    ' Pasta do programa, terminada pelo separador
    Public vsGlo_AppPath As String = ""

    Public vbModoOFFLine As Boolean = False
    Public vbModoRPJ As Boolean = False
    Public vbModoBNI As Boolean = False
    Public vbModoSMS As Boolean = False
    Public vbModoQrCode As Boolean = False
#End Region

    Public Sub Main()
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)

        formSplash.Show()
        Application.DoEvents()

        StrConection_NPG_Solsalia = ConfigurationManager.ConnectionStrings("Solsalia").ConnectionString
        StrConection_NPG_SolsaliaInterno = ConfigurationManager.ConnectionStrings("SolsaliaInterno").ConnectionString
        StrConection_NPG_Transp = ConfigurationManager.ConnectionStrings("Transp").ConnectionString
        vsGlo_AppPath = AppDomain.CurrentDomain.BaseDirectory

        _PG = New ClsBancoNPG(StrConection_NPG_Solsalia, "", "")
        _e = New ClsEmpresa

        formSplash.Close()

        ' Prestador do usuário logado; retaguarda sem prestador (Id 0)
        oMedicoConveniado = New ClsMedico(If(_u.vbUsuarioPrestador, _u.IdPrestador, 0))

        Application.Run(frmMain)
    End Sub

End Module
