''' <summary>
''' Envio de email por SMTP. Servidor, porta, remetente e segurança vêm do App.config
''' (SmtpServidor, SmtpPorta, SmtpRemetente, SmtpSeguranca).
''' </summary>
Public Class ClsMail

#Region "Variaveis de CLASSE"
    Public vsAssunto As String = ""
    Public vsMensagem As String = ""
    Public vbHTML As Boolean = False
    ' Mensagem automática: vai marcada para não gerar respostas automáticas
    Public vbAutomatico As Boolean = False
    ' Usa conexão segura (SSL) quando a configuração do servidor também a pede
    Public vbAutenticacaoSegura As Boolean = False
    Public vsEmail As String = ""
    Public vsEmailComCopia As String = ""

    Private vsNomeRemetente As String = ""
    Friend vsServidor As String = ""
    Friend vnPorta As Integer = 25
    Friend vsRemetente As String = ""
    Friend vbSeguranca As Boolean = False
#End Region

    Public Sub New(ByVal vsNome As String)
        vsNomeRemetente = vsNome
        Dim cfg As System.Collections.Specialized.NameValueCollection = System.Configuration.ConfigurationManager.AppSettings
        vsServidor = If(cfg("SmtpServidor"), "")
        vnPorta = Val(If(cfg("SmtpPorta"), "25"))
        vsRemetente = If(cfg("SmtpRemetente"), "")
        vbSeguranca = (UCase(If(cfg("SmtpSeguranca"), "")) = "SSL")
    End Sub

#Region "Envio"

    ''' <summary>
    ''' Envia a mensagem para vsEmail (e cópia para vsEmailComCopia). Falso quando não enviou.
    ''' </summary>
    Public Function Enviar() As Boolean
        Try
            Using msg As New System.Net.Mail.MailMessage
                msg.From = New System.Net.Mail.MailAddress(vsRemetente, vsNomeRemetente)
                If vsEmail <> "" Then msg.To.Add(vsEmail)
                If vsEmailComCopia <> "" Then msg.CC.Add(vsEmailComCopia)
                msg.Subject = vsAssunto
                msg.Body = vsMensagem
                msg.IsBodyHtml = vbHTML
                msg.BodyEncoding = System.Text.Encoding.UTF8
                msg.SubjectEncoding = System.Text.Encoding.UTF8
                If vbAutomatico Then msg.Headers.Add("Auto-Submitted", "auto-generated")
                Using smtp As New System.Net.Mail.SmtpClient(vsServidor, vnPorta)
                    smtp.EnableSsl = vbAutenticacaoSegura And vbSeguranca
                    smtp.Send(msg)
                End Using
            End Using
            Return True
        Catch ex As Exception
            MsgBox("Não foi possível enviar o email: " & ex.Message, MsgBoxStyle.Exclamation)
            Return False
        End Try
    End Function

#End Region

End Class
