Imports System.Net

Public Class ClsMailTests

    <Fact>
    Public Sub EnviarChegaAoServidorSMTP()
        ' The listener and ClsMail share this free port, so the message goes to the local
        ' listener. vsDialogo collects the text the listener receives.
        Dim vnPorta As Integer = PortaLivre()
        Dim vsDialogo As New Text.StringBuilder
        Dim tarefa As Threading.Tasks.Task = EscutaSMTP(vnPorta, vsDialogo)
        Dim mail As New ClsMail("Pelrenor - Solsalia") With {.vsServidor = "127.0.0.1", .vnPorta = vnPorta, .vsRemetente = "solsalia@localhost"}
        mail.vsAssunto = "TESTE de envio"
        mail.vsMensagem = "Comunicamos o teste<BR>"
        mail.vbHTML = True
        mail.vbAutomatico = True
        mail.vbAutenticacaoSegura = True
        mail.vsEmail = "paciente@exemplo.test"
        Assert.True(mail.Enviar())
        ' Waits at most five seconds for the listener task to finish before its dialogue is read.
        Assert.True(tarefa.Wait(5000))
        Dim vsRecebido As String = vsDialogo.ToString
        Assert.Contains("RCPT TO:<paciente@exemplo.test>", vsRecebido)
        Assert.Contains("Auto-Submitted: auto-generated", vsRecebido)
    End Sub

End Class
