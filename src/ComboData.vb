''' <summary>
''' Item das ComboBox: o Id (coluna 0 da consulta) e o texto mostrado (coluna 1).
''' </summary>
Public Class ComboData

    Public Property Id As Integer
    Public Property Texto As String

    Public Sub New(ByVal vnId As Integer, ByVal vsTexto As String)
        Id = vnId
        Texto = vsTexto
    End Sub

    Public Overrides Function ToString() As String
        Return Texto
    End Function

End Class
