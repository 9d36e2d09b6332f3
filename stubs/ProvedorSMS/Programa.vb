' Substituto do provedor de SMS (servidor externo que não se tem aqui).
' Escuta em http://localhost:PORTA/ (porta do argumento, padrão 8095); cada mensagem que a
' ClsSMS envia (campos destino e mensagem, por POST) é acrescentada ao arquivo mensagens.txt
' ao lado deste programa, para uma pessoa ler, e a resposta é "OK".
Module Programa

    Sub Main(ByVal args As String())
        Dim vnPorta As Integer = If(args.Length > 0, CInt(args(0)), 8095)
        Dim vsArquivo As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "mensagens.txt")
        Dim ouvinte As New HttpListener
        ouvinte.Prefixes.Add("http://localhost:" & vnPorta & "/")
        ouvinte.Start()
        Console.WriteLine("Provedor SMS em http://localhost:" & vnPorta & "/ gravando em " & vsArquivo)
        Do
            Dim ctx As HttpListenerContext = ouvinte.GetContext()
            Dim vsResposta As String
            Try
                Dim vsCorpo As String
                Using leitor As New StreamReader(ctx.Request.InputStream, Encoding.UTF8)
                    vsCorpo = leitor.ReadToEnd()
                End Using
                Dim campos As Specialized.NameValueCollection = Web.HttpUtility.ParseQueryString(vsCorpo, Encoding.UTF8)
                If campos("destino") = "" Or campos("mensagem") Is Nothing Then
                    ctx.Response.StatusCode = 400
                    vsResposta = "ERRO destino ou mensagem ausente"
                Else
                    File.AppendAllText(vsArquivo, Format(Now, "yyyy-MM-dd HH:mm:ss") & vbTab & campos("destino") & vbTab &
                                       Replace(Replace(campos("mensagem"), vbCr, " "), vbLf, " ") & vbLf, New UTF8Encoding(False))
                    vsResposta = "OK"
                End If
            Catch ex As Exception
                ctx.Response.StatusCode = 500
                vsResposta = "ERRO " & ex.Message
            End Try
            Dim bytes As Byte() = Encoding.UTF8.GetBytes(vsResposta)
            ctx.Response.ContentType = "text/plain; charset=utf-8"
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
            ctx.Response.Close()
        Loop
    End Sub

End Module
