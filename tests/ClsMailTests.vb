Imports System.Net

Public Class ClsMailTests

    <Fact>
    Public Sub EnviarChegaAoServidorSMTP()
        Dim tcp As New Sockets.TcpListener(IPAddress.Loopback, 0)
        tcp.Start()
        Dim vsDialogo As New Text.StringBuilder
        ' servidor SMTP mínimo: aceita uma mensagem e guarda o que recebeu
        Dim tarefa As Threading.Tasks.Task = Threading.Tasks.Task.Run(Sub()
                                          Using cli As Sockets.TcpClient = tcp.AcceptTcpClient(), fluxo As Sockets.NetworkStream = cli.GetStream()
                                              Dim leitor As New IO.StreamReader(fluxo)
                                              Dim escritor As New IO.StreamWriter(fluxo) With {.AutoFlush = True, .NewLine = vbCrLf}
                                              escritor.WriteLine("220 localhost")
                                              Dim vbDados As Boolean = False
                                              Do
                                                  Dim vsLinha As String = leitor.ReadLine()
                                                  If vsLinha Is Nothing Then Exit Do
                                                  vsDialogo.AppendLine(vsLinha)
                                                  If vbDados Then
                                                      If vsLinha = "." Then vbDados = False : escritor.WriteLine("250 OK")
                                                  ElseIf vsLinha.StartsWith("DATA") Then
                                                      vbDados = True : escritor.WriteLine("354 fim com .")
                                                  ElseIf vsLinha.StartsWith("QUIT") Then
                                                      escritor.WriteLine("221 fim") : Exit Do
                                                  Else
                                                      escritor.WriteLine("250 OK")
                                                  End If
                                              Loop
                                          End Using
                                      End Sub)
        Dim mail As New ClsMail("Pelrenor - Solsalia") With {.vsServidor = "127.0.0.1", .vnPorta = CType(tcp.LocalEndpoint, IPEndPoint).Port, .vsRemetente = "solsalia@localhost"}
        mail.vsAssunto = "TESTE de envio"
        mail.vsMensagem = "Comunicamos o teste<BR>"
        mail.vbHTML = True
        mail.vbAutomatico = True
        mail.vbAutenticacaoSegura = True
        mail.vsEmail = "paciente@exemplo.test"
        Assert.True(mail.Enviar())
        Assert.True(tarefa.Wait(5000))
        tcp.Stop()
        Dim vsRecebido As String = vsDialogo.ToString
        Assert.Contains("RCPT TO:<paciente@exemplo.test>", vsRecebido)
        Assert.Contains("Auto-Submitted: auto-generated", vsRecebido)
    End Sub

End Class
