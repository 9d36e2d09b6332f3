Public Class LoginTests

    Public Sub New()
        BancoTeste.Prepara()
        Main._s = New ClsSessao
        Main._t = New cTools
        Main._u = New ClsUsuario
    End Sub

    <Fact>
    Public Sub LoginCertoPreencheUsuarioEEstacao()
        Dim vsLogin As String = "lg" & Guid.NewGuid().ToString("N").Substring(0, 12)
        Valor("insert into usuario (login, senha, nome, perfil, id_prestador) values (@p1, 'x9', 'Clínica Teste', 'O', 77)", vsLogin)
        Using frm As New frmLogin
            Assert.True(frm.ValidaLogin(vsLogin, "x9"))
        End Using
        Assert.True(_u.vbUsuarioValidado And _u.vbUsuarioPrestador And Not _u.vbUsuarioSuporte)
        Assert.Equal(77, _u.IdPrestador)
        Assert.Equal("Clínica Teste", _u.Nome)
        Assert.Equal(Environment.MachineName, CStr(Valor("select nome from workstation where id_workstation=@p1", _w.idWorkstation)))
    End Sub

    <Fact>
    Public Sub SenhaErradaRecusaEMantemUsuario()
        Dim vsLogin As String = "lg" & Guid.NewGuid().ToString("N").Substring(0, 12)
        Valor("insert into usuario (login, senha, nome, perfil) values (@p1, 'certa', 'Cadastro', 'C')", vsLogin)
        Using frm As New frmLogin
            Assert.False(frm.ValidaLogin(vsLogin, "errada"))
            Assert.False(frm.ValidaLogin(vsLogin & "x", "certa"))
        End Using
        Assert.False(_u.vbUsuarioValidado)
    End Sub

End Class
