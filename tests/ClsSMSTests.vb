Imports System.Net

Public Class ClsSMSTests

    Public Sub New()
        BancoTeste.Prepara()
    End Sub

    <Fact>
    Public Sub EnviarMensagemChegaAoProvedor()
        ' porta livre em localhost
        Dim tcp As New Sockets.TcpListener(IPAddress.Loopback, 0)
        tcp.Start()
        Dim vnPorta As Integer = CType(tcp.LocalEndpoint, IPEndPoint).Port
        tcp.Stop()
        Using ouvinte As New HttpListener
            ouvinte.Prefixes.Add("http://localhost:" & vnPorta & "/")
            ouvinte.Start()
            Dim vsRecebido As String = ""
            Dim tarefa As Threading.Tasks.Task = Threading.Tasks.Task.Run(Sub()
                                              Dim ctx As HttpListenerContext = ouvinte.GetContext()
                                              vsRecebido = New IO.StreamReader(ctx.Request.InputStream).ReadToEnd()
                                              Dim ok As Byte() = Text.Encoding.UTF8.GetBytes("OK")
                                              ctx.Response.OutputStream.Write(ok, 0, ok.Length)
                                              ctx.Response.Close()
                                          End Sub)
            Dim vsDestino As String = "119" & New Random().Next(10000000, 99999999)
            Dim oSMS As New ClsSMS With {.idCliente = 1, .vsRemetente = "Entidade", .vsProvedorSMS = "http://localhost:" & vnPorta & "/"}
            Assert.True(oSMS.Inicializa())
            oSMS.vsDestino = vsDestino
            oSMS.vsMensagem = "Atenção, consulta registrada"
            Assert.True(oSMS.EnviarMensagem(0))
            Assert.True(tarefa.Wait(5000))
            Dim campos As Dictionary(Of String, String) = vsRecebido.Split("&"c).Select(Function(c) c.Split("="c)).
                ToDictionary(Function(c) c(0), Function(c) WebUtility.UrlDecode(c(1)))
            Assert.Equal(vsDestino, campos("destino"))
            Assert.Equal("Atenção, consulta registrada", campos("mensagem"))
            Assert.Equal("E", Valor("select situacao from sms_enviado where destino=@p1", vsDestino))
        End Using
    End Sub

End Class
