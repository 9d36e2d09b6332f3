''' <summary>
''' Envio de SMS pelo provedor (endereço na configuração "ProvedorSMS" do App.config).
''' Cada envio fica registrado na tabela sms_enviado.
''' </summary>
Public Class ClsSMS

#Region "Variaveis de CLASSE"
    Public idCliente As Integer = 0
    Public vsRemetente As String = ""
    ' Endereço do provedor; vazio = o da configuração
    Public vsProvedorSMS As String = ""
    Public vsDestino As String = ""
    Public vsMensagem As String = ""
#End Region

#Region "Envio"

    ''' <summary>
    ''' Carrega o endereço do provedor da configuração quando não informado.
    ''' Falso quando não há provedor configurado.
    ''' </summary>
    Public Function Inicializa() As Boolean
        If vsProvedorSMS = "" Then vsProvedorSMS = System.Configuration.ConfigurationManager.AppSettings("ProvedorSMS")
        If vsProvedorSMS Is Nothing Then vsProvedorSMS = ""
        Return vsProvedorSMS <> ""
    End Function

    ''' <summary>
    ''' Envia vsMensagem para vsDestino pelo provedor e registra o envio.
    ''' vnIdReferencia: o registro a que a mensagem se refere (0 quando nenhum).
    ''' </summary>
    Public Function EnviarMensagem(ByVal vnIdReferencia As Long) As Boolean
        Dim vsRetorno As String = ""
        Dim vbEnviou As Boolean = False
        Try
            Using wc As New System.Net.WebClient
                Dim campos As New System.Collections.Specialized.NameValueCollection From {
                    {"cliente", CStr(idCliente)},
                    {"remetente", vsRemetente},
                    {"destino", vsDestino},
                    {"mensagem", vsMensagem}
                }
                vsRetorno = System.Text.Encoding.UTF8.GetString(wc.UploadValues(vsProvedorSMS, "POST", campos))
            End Using
            vbEnviou = (Trim(vsRetorno) = "OK")
        Catch ex As Exception
            vsRetorno = ex.Message
        End Try

        ' registro do envio
        _PG.Conectar(True)
        _PG.Execute("insert into sms_enviado (id_cliente, id_referencia, remetente, destino, mensagem, situacao, retorno, dt_alteracao, hr_alteracao) " &
                    "values (@p1, @p2, @p3, @p4, @p5, @p6, @p7, current_date, current_time)", True,
                    idCliente, vnIdReferencia, vsRemetente, vsDestino, vsMensagem, IIf(vbEnviou, "E", "F"), Left(vsRetorno, 200))
        _PG.Desconectar()
        Return vbEnviou
    End Function

#End Region

End Class
