''' <summary>
''' Tests two database paths through the Main globals, which the constructor resets before each
''' test. Ocorrencias must insert into ocorrencia only when the call asks for it, taking the login
''' from Main._u and the IP from the session. CarregaDocumentoGED must return the bytes of the most
''' recent file stored for a document type and linked id, and Nothing for a type with no file.
''' </summary>
Public Class ClsSessaoTests

    Public Sub New()
        BancoTeste.Prepara()
        Main._s = New ClsSessao
        Main._t = New cTools
    End Sub

    <Fact>
    Public Sub OcorrenciasGravaNaTabelaSoQuandoPedido()
        Dim vsMarca As String = "oc" & Guid.NewGuid().ToString("N")
        Main._u = New ClsUsuario With {.Login = "operador1"}
        Main._s.IP = "10.1.2.3"
        ' The two calls differ only in the seventh argument and the extra text. Finding exactly
        ' one row shows that only the call passing True writes.
        Main._s.Ocorrencias("alerta", "297", "formAtendimento", "ImageAcquired", vsMarca, False, True, True, False, 45, "extra1")
        Main._s.Ocorrencias("alerta", "297", "formAtendimento", "ImageAcquired", vsMarca, False, False, True, False, 45, "")
        Assert.Equal(1L, CLng(Valor("select count(*) from ocorrencia where mensagem=@p1", vsMarca)))
        Assert.Equal("297|45|extra1|operador1|10.1.2.3",
                     CStr(Valor("select codigo || '|' || id_pessoa || '|' || extra || '|' || login || '|' || ip from ocorrencia where mensagem=@p1", vsMarca)))
    End Sub

    <Fact>
    Public Sub CarregaDocumentoGEDDevolveOMaisRecenteGuardado()
        Dim IdVinculado As Integer = New Random().Next(100000, 2000000000)
        Dim bAntigo As Byte() = {1, 2, 3}
        Dim bNovo As Byte() = System.Text.Encoding.UTF8.GetBytes("foto " & IdVinculado)
        ' The two files differ only in name, content and time, 10:00 against 10:01. The one at
        ' 10:01 is the one expected back.
        Assert.True(_PG.InsereArquivoBinario(0, 34, IdVinculado, "a.jpg", 2, bAntigo, "t", "127.0.0.1", Date.Now.ToShortDateString, "10:00", "A", ""))
        Assert.True(_PG.InsereArquivoBinario(0, 34, IdVinculado, "b.jpg", 2, bNovo, "t", "127.0.0.1", Date.Now.ToShortDateString, "10:01", "A", ""))
        Assert.Equal(bNovo, Main.CarregaDocumentoGED(34, IdVinculado))
        Assert.Null(Main.CarregaDocumentoGED(33, IdVinculado))
    End Sub

End Class
