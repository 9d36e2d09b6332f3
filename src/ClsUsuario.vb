''' <summary>
''' Usuário logado (o objeto global _u), preenchido por frmLogin a partir da tabela usuario.
''' Perfis: O operação (prestador), C cadastro, S suporte.
''' </summary>
Public Class ClsUsuario

    Public Property Login As String = ""
    Public Property Senha As String = ""
    Public Property Nome As String = ""
    Public Property IdPrestador As Integer = 0
    Public Property vbUsuarioValidado As Boolean = False
    Public Property vbUsuarioPrestador As Boolean = False
    Public Property vbUsuarioCadastro As Boolean = False
    Public Property vbUsuarioSuporte As Boolean = False

End Class
