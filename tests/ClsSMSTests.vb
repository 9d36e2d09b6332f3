Imports System.Net

Public Class ClsSMSTests

    Public Sub New()
        BancoTeste.Prepara()
    End Sub

    <Fact>
    Public Sub EnviarMensagemChegaAoProvedor()
        ' The provider URL points at a local listener on a free port. Its task returns the request
        ' body, which is parsed below.
        Dim vnPorta As Integer = PortaLivre()
        Dim tarefa As Threading.Tasks.Task(Of String) = EscutaSMS(vnPorta)
        ' A random destination keeps the final sms_enviado lookup on this test's row.
        Dim vsDestino As String = "119" & New Random().Next(10000000, 99999999)
        Dim oSMS As New ClsSMS With {.idCliente = 1, .vsRemetente = "Entidade", .vsProvedorSMS = "http://localhost:" & vnPorta & "/"}
        Assert.True(oSMS.Inicializa())
        oSMS.vsDestino = vsDestino
        oSMS.vsMensagem = "Atenção, consulta registrada"
        Assert.True(oSMS.EnviarMensagem(0))
        Assert.True(tarefa.Wait(5000))
        ' The body is form-encoded, so each name=value pair is split and URL-decoded. The accented
        ' message must come through unchanged.
        Dim campos As Dictionary(Of String, String) = tarefa.Result.Split("&"c).Select(Function(c) c.Split("="c)).
            ToDictionary(Function(c) c(0), Function(c) WebUtility.UrlDecode(c(1)))
        Assert.Equal(vsDestino, campos("destino"))
        Assert.Equal("Atenção, consulta registrada", campos("mensagem"))
        Assert.Equal("E", Valor("select situacao from sms_enviado where destino=@p1", vsDestino))
    End Sub

End Class
