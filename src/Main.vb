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
        _s = New ClsSessao
        _t = New cTools
        _u = New ClsUsuario
        _util = New ClsUtil
        _setup = New ClsSetup

        formSplash.Close()

        ' login: cancelado ou sem usuário validado, o programa termina
        If frmLogin.ShowDialog() <> DialogResult.OK OrElse Not _u.vbUsuarioValidado Then
            Exit Sub
        End If

        _setup.Carregar()
        ' carrega _s.DataServidor e registra a estação no gerenciador
        _s.Controle_Manager("")

        Application.Run(frmMain)
    End Sub

#Region "Visualizadores"

    ''' <summary>
    ''' Mostra o endereço (página web ou .htm local) numa janela com o WebView2. vnModo 1 abre
    ''' modal, 0 não; largura e altura só valem quando maiores que 0.
    ''' </summary>
    Public Sub MostrarPaginaWeb(ByVal vsEndereco As String, ByVal vnModo As Integer, ByVal vsTitulo As String, ByVal vnLargura As Integer, ByVal vnAltura As Integer)
        Dim frmPagina As New FormPaginaWeb
        frmPagina.Text = vsTitulo
        If vnLargura > 0 And vnAltura > 0 Then frmPagina.Size = New Size(vnLargura, vnAltura)
        Try
            frmPagina.WebView21.Source = New Uri(vsEndereco)
        Catch ex As Exception
            MsgBox("Não foi possível abrir " & vsEndereco & ": " & ex.Message, MsgBoxStyle.Exclamation)
            frmPagina.Dispose()
            Exit Sub
        End Try
        If vnModo = 1 Then
            frmPagina.ShowDialog()
            frmPagina.Dispose()
        Else
            frmPagina.Show()
        End If
    End Sub

    ''' <summary>
    ''' Abre o endereço (página web ou arquivo) no programa da área de trabalho, como Process.Start(endereço)
    ''' no Windows. O Mono 6 não entrega mais o endereço ao xdg-open (mono/mono#19836) e lança
    ''' Win32Exception: fora do Windows o endereço vai direto ao xdg-open do PATH.
    ''' </summary>
    Public Sub AbreEndereco(ByVal vsEndereco As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Process.Start("xdg-open", """" & vsEndereco & """")
        Else
            Process.Start(vsEndereco)
        End If
    End Sub

    ''' <summary>
    ''' O documento mais recente do tipo IdTipoUpload vinculado a IdVinculado (tabela upload);
    ''' Nothing quando não há.
    ''' </summary>
    Public Function CarregaDocumentoGED(ByVal IdTipoUpload As Integer, ByVal IdVinculado As Integer) As Byte()
        Dim ds As DataSet = _PG.DsQuery("select imagem from upload where id_tipo_upload=@p1 and id_tabela_vinculada=@p2 and imagem is not null order by id_upload desc limit 1", IdTipoUpload, IdVinculado)
        If ds.Tables(0).Rows.Count = 0 Then Return Nothing
        Return CType(ds.Tables(0).Rows(0)(0), Byte())
    End Function

    ''' <summary>
    ''' Mostra um documento: com vsArquivo, o arquivo em FormVisualizadorDocumentos; com IdVinculado,
    ''' o documento do tipo vnTipoOuUpload vinculado a ele; com IdVinculado 0, o upload de id
    ''' vnTipoOuUpload. Os guardados vão para formExibeDocumento; um PDF, que ele não mostra, vai num
    ''' arquivo temporário ao visualizador da área de trabalho.
    ''' </summary>
    Public Sub MostraDocumento(ByVal vnTipoOuUpload As Integer, ByVal vsArquivo As String, ByVal IdVinculado As Integer)
        If vsArquivo <> "" Then
            Dim frmVisualizador As New FormVisualizadorDocumentos
            frmVisualizador.StrImagem = vsArquivo
            frmVisualizador.Show()
            Exit Sub
        End If

        Dim bDocumento As Byte() = Nothing
        If IdVinculado > 0 Then
            bDocumento = CarregaDocumentoGED(vnTipoOuUpload, IdVinculado)
        Else
            Dim ds As DataSet = _PG.DsQuery("select imagem from upload where id_upload=@p1", vnTipoOuUpload)
            If ds.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(ds.Tables(0).Rows(0)(0)) Then bDocumento = CType(ds.Tables(0).Rows(0)(0), Byte())
        End If
        If bDocumento Is Nothing Then
            MsgBox("Documento não encontrado.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Text.Encoding.ASCII.GetString(bDocumento.Take(4).ToArray()) = "%PDF" Then
            Dim vsArquivoPDF As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".pdf")
            IO.File.WriteAllBytes(vsArquivoPDF, bDocumento)
            AbreEndereco(vsArquivoPDF)
            Exit Sub
        End If

        Dim frmDocumento As New formExibeDocumento
        frmDocumento.ImageByte = bDocumento
        frmDocumento.Show()
    End Sub

#End Region

End Module
