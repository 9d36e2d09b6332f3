''' <summary>
''' Ferramentas do programa (o objeto global _t).
''' </summary>
Public Class cTools

    ''' <summary>
    ''' O item n (a partir de 1) de uma linha separada por vsSeparador; "" quando não existe.
    ''' </summary>
    Public Function ExtraiItemLista(ByVal vsLinha As String, ByVal vnItem As Integer, ByVal vsSeparador As String) As String
        If vsLinha Is Nothing Or vnItem < 1 Then Return ""
        Dim vetItens As String() = Split(vsLinha, vsSeparador)
        If vnItem > vetItens.Length Then Return ""
        Return vetItens(vnItem - 1)
    End Function

End Class
