''' <summary>
''' Login do usuário (tabela usuario). Fica escondido depois do login, para que TxtUsuario
''' continue legível pelos outros formulários.
''' </summary>
Public Class frmLogin

    ''' <summary>
    ''' Confere login e senha na tabela usuario; quando certos, preenche _u e _w e devolve True.
    ''' Quando errados, _u não muda.
    ''' </summary>
    Public Function ValidaLogin(ByVal vsLogin As String, ByVal vsSenha As String) As Boolean
        Dim ds As DataSet = _PG.DsQuery("select nome, perfil, coalesce(id_prestador, 0) from usuario where login=@p1 and senha=@p2", Trim(vsLogin), vsSenha)
        If ds.Tables(0).Rows.Count = 0 Then Return False

        Dim oUsuario As New ClsUsuario
        With ds.Tables(0).Rows(0)
            oUsuario.Login = Trim(vsLogin)
            oUsuario.Senha = vsSenha
            oUsuario.Nome = CStr(.Item(0))
            oUsuario.IdPrestador = CInt(.Item(2))
            oUsuario.vbUsuarioPrestador = (CStr(.Item(1)) = "O")
            oUsuario.vbUsuarioCadastro = (CStr(.Item(1)) = "C")
            oUsuario.vbUsuarioSuporte = (CStr(.Item(1)) = "S")
        End With
        oUsuario.vbUsuarioValidado = True
        _u = oUsuario

        _w = New ClsWorkstation
        _w.Carregar()
        _s.IP = _w.IP
        Return True
    End Function

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOK.Click
        If ValidaLogin(TxtUsuario.Text, TxtSenha.Text) Then
            Me.DialogResult = DialogResult.OK
            Me.Hide()
        Else
            MsgBox("Usuário ou senha inválidos.", MsgBoxStyle.Exclamation, "Solsalia - Login")
            TxtSenha.Text = ""
            TxtSenha.Focus()
        End If
    End Sub

    Private Sub BtnCancelar_Click(sender As Object, e As EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Hide()
    End Sub

End Class
