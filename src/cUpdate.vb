''' <summary>
''' Atualização do programa: o FormAtendimento só cria o objeto, nenhum membro é chamado.
''' </summary>
Public Class cUpdate

End Class
