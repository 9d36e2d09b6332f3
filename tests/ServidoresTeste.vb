Imports System.Net

''' <summary>
''' Servidores mínimos em localhost que os testes escutam (o SMTP e o provedor de SMS) e o registro do
''' navegador substituto; o disparo de um evento de controle.
''' </summary>
Public Module ServidoresTeste

    ''' <summary>Uma porta livre em localhost.</summary>
    Public Function PortaLivre() As Integer
        Dim tcp As New Sockets.TcpListener(IPAddress.Loopback, 0)
        tcp.Start()
        PortaLivre = CType(tcp.LocalEndpoint, IPEndPoint).Port
        tcp.Stop()
    End Function

    ''' <summary>
    ''' Aceita uma conexão SMTP na porta, responde a cada comando e guarda em vsDialogo o que recebeu.
    ''' </summary>
    Public Function EscutaSMTP(ByVal vnPorta As Integer, ByVal vsDialogo As Text.StringBuilder) As Threading.Tasks.Task
        Dim tcp As New Sockets.TcpListener(IPAddress.Loopback, vnPorta)
        tcp.Start()
        Return Threading.Tasks.Task.Run(Sub()
                                            Using cli As Sockets.TcpClient = tcp.AcceptTcpClient()
                                                Dim leitor As New IO.StreamReader(cli.GetStream())
                                                Dim escritor As New IO.StreamWriter(cli.GetStream()) With {.AutoFlush = True, .NewLine = vbCrLf}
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
                                            tcp.Stop()
                                        End Sub)
    End Function

    ''' <summary>
    ''' Atende uma requisição do provedor de SMS na porta, responde OK e devolve o corpo recebido.
    ''' </summary>
    Public Function EscutaSMS(ByVal vnPorta As Integer) As Threading.Tasks.Task(Of String)
        Dim ouvinte As New HttpListener
        ouvinte.Prefixes.Add("http://localhost:" & vnPorta & "/")
        ouvinte.Start()
        Return Threading.Tasks.Task.Run(Function()
                                            Dim ctx As HttpListenerContext = ouvinte.GetContext()
                                            Dim vsRecebido As String = New IO.StreamReader(ctx.Request.InputStream).ReadToEnd()
                                            ctx.Response.OutputStream.Write(Text.Encoding.UTF8.GetBytes("OK"), 0, 2)
                                            ctx.Response.Close()
                                            Return vsRecebido
                                        End Function)
    End Function

    ' o evento como o Windows Forms o dispara (controles privados do formulário incluídos)
    Public Sub Dispara(ByVal oCtl As Control, ByVal vsMetodo As String, ByVal oArgs As EventArgs)
        oCtl.GetType().GetMethod(vsMetodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {oArgs.GetType()}, Nothing).Invoke(oCtl, {oArgs})
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Executa vAcao e devolve o endereço que o navegador substituto (stubs/Navegador, no PATH que o comando
    ''' de testes põe) anotou em seguida; "" quando nenhum chega em 5 s.
    ''' </summary>
    Public Function EnderecoAberto(ByVal vAcao As Action) As String
        Dim vsRegistro As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "Navegador", "navegador.log")
        Dim vnAntes As Integer = If(IO.File.Exists(vsRegistro), IO.File.ReadAllLines(vsRegistro).Length, 0)
        vAcao()
        For i As Integer = 1 To 50
            Dim vsLinhas() As String = If(IO.File.Exists(vsRegistro), IO.File.ReadAllLines(vsRegistro), {})
            If vsLinhas.Length > vnAntes Then Return vsLinhas(vnAntes)
            Threading.Thread.Sleep(100)
        Next
        Return ""
    End Function

End Module
